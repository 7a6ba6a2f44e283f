' Writes the SH and AL schedule rows held in the form's dtScheduleSH_AL table as two consecutive
' XML elements, ScheduleSH then ScheduleAL, on an XmlTextWriter the caller supplies. In each table
' row, SchType picks the schedule and SchName picks the detail element. The positional text
' columns SchCol1, SchCol2 and onward have a meaning that depends on the SchName, so the same
' column index feeds different elements in different groups. The Yes/No flag elements come from
' three cells of sprNatureOFCompany_Sheet1, not from the table. The output order is set by the
' sequence of Select calls in the code, not by the order of rows in the table.
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes ScheduleSH and then ScheduleAL at the writer's current position. The caller is
    ''' expected to have an enclosing element open and to close it afterwards, because two sibling
    ''' elements are written here. Each half has two branches. When the table holds rows of that
    ''' SchType, the detail groups are written. When it holds none, a skeleton with only the flag
    ''' elements is written, so the schedule element still appears in the output.
    ''' </summary>
    Private Sub GenerateScheduleSH_AL(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        Dim dtRows() As DataRow
        ' An empty sort string makes Select return matches in the table's default order. This
        ' array is used only to test whether SH rows exist and to scan their SchName values; the
        ' detail rows are fetched again for each SchName further down.
        dtRows = dtScheduleSH_AL.Select("SchType = 'SH'", "")
        Dim dtChildRows() As DataRow
        ' Used as a scratch flag. It is set when a scan of dtRows finds a SchName from the group
        ' about to be written, and it is cleared before every new scan, so one scan's result
        ' cannot leak into the next.
        Dim dTypeCalled As Boolean = False
        ' With zero SH rows, control goes to the Else branch. That branch still writes ScheduleSH
        ' with its flag, so the element is present either way.
        If dtRows.Length > 0 Then
            ' STRVAR is prepended unchanged to every element name written by this method, so the
            ' caller decides how all of these elements are qualified.
            textWriter.WriteStartElement(STRVAR & "ScheduleSH")

            ' The flag element must be the first child of this wrapper, ahead of any detail
            ' elements written after the scan below.
            textWriter.WriteStartElement(STRVAR & "ShrhldngUnlistedCompany")

            ' Flag mapping for cell (8, 1): "Yes" gives Y, and "No" or any other non-empty text
            ' that is not equal to "Yes" gives N. An empty cell writes an empty
            ' SHUnlistedCompanyFlag element rather than leaving the element out.
            If sprNatureOFCompany_Sheet1.Cells(8, 1).Text <> "" Then
                textWriter.WriteElementString(STRVAR & "SHUnlistedCompanyFlag", IIf(sprNatureOFCompany_Sheet1.Cells(8, 1).Text = "Yes", "Y", "N"))
            Else
                textWriter.WriteElementString(STRVAR & "SHUnlistedCompanyFlag", "")
            End If
            ' Looks for any of the three unlisted-company SchNames and stops at the first match.
            ' The same three names are queried inside the If below, so the flag is true exactly
            ' when at least one detail element of this group will be written.
            For Each dRow2 As DataRow In dtRows
                If dRow2("SchName") = "DtlsSHEndPreviousYearUC" Or dRow2("SchName") = "DtlsEquityShareEndPrvYr" Or dRow2("SchName") = "SHDtlsAnyTimePrevYearUC" Then
                    dTypeCalled = True
                    Exit For
                End If

            Next
            ' The three groups are written in a fixed order: holdings at the end of the year, then
            ' application money, then holders at any time in the year. This order does not depend
            ' on how rows of different kinds are mixed in the table.
            If dTypeCalled = True Then
                ' The combined SchType and SchName filter collects every row of this group in one
                ' pass. Column map: SchCol1 name, SchCol2 residential status, SchCol3 share type,
                ' SchCol4 optional other type, SchCol5 PAN, SchCol6 allotment date, and SchCol7 to
                ' SchCol10 the count, face value, issue price and amount received.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsSHEndPreviousYearUC")

                    ' If a cell holds DBNull, ToString yields an empty string, so the mandatory
                    ' fields still produce an element, just an empty one.
                    textWriter.WriteElementString(STRVAR & "ShareholderName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "ResidentialStatus", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "ShareType", dRow("SchCol3").ToString())
                    ' The "others" text is written only when it is non-empty, so a blank SchCol4
                    ' drops the element altogether. The neighbouring text fields are written even
                    ' when they are blank.
                    If dRow("SchCol4").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShareTypeOthers", dRow("SchCol4").ToString())
                    End If
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol5").ToString())
                    ' IsDate and CDate parse the text using the current culture, and Format
                    ' re-emits it as yyyy-MM-dd. For example, "2019-7-1" becomes 2019-07-01. Blank
                    ' or unparseable text leaves AllotmentDate out entirely instead of writing an
                    ' empty date.
                    If IsDate(dRow("SchCol6").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AllotmentDate", Format(CDate(dRow("SchCol6").ToString()), "yyyy-MM-dd"))
                    End If
                    ' Counts and amounts are passed through as the stored text, with no numeric
                    ' formatting or validation.
                    textWriter.WriteElementString(STRVAR & "NumberOfSharesHeld", dRow("SchCol7").ToString())
                    textWriter.WriteElementString(STRVAR & "FaceValuePerShare", dRow("SchCol8").ToString())
                    textWriter.WriteElementString(STRVAR & "IssuePricePerShare", dRow("SchCol9").ToString())
                    textWriter.WriteElementString(STRVAR & "AmountReceived", dRow("SchCol10").ToString())

                    ' Each row's element is closed before the next row starts, so the rows become
                    ' sibling elements under ShrhldngUnlistedCompany.
                    textWriter.WriteEndElement()
                Next
                ' The application-money group shares the first six positions with the group above.
                ' From there its layout differs: SchCol7 is shares applied, SchCol8 money
                ' received, SchCol9 face value and SchCol10 proposed price. Any change to how rows
                ' are filled must keep these positions in step.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsEquityShareEndPrvYr")

                    textWriter.WriteElementString(STRVAR & "ApplicantName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "ResidentialStatus", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "ShareType", dRow("SchCol3").ToString())
                    If dRow("SchCol4").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShareTypeOthers", dRow("SchCol4").ToString())
                    End If
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol5").ToString())
                    If IsDate(dRow("SchCol6").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "ApplicationDate", Format(CDate(dRow("SchCol6").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "NumberOfSharesApplied", dRow("SchCol7").ToString())
                    textWriter.WriteElementString(STRVAR & "ApplicationMoneyReceived", dRow("SchCol8").ToString())
                    textWriter.WriteElementString(STRVAR & "FaceValuePerShare", dRow("SchCol9").ToString())
                    textWriter.WriteElementString(STRVAR & "ProposedIssuePrice", dRow("SchCol10").ToString())

                    textWriter.WriteEndElement()
                Next
                ' This group has no "others" column, so PAN moves to SchCol4 and every later field
                ' shifts by one compared with the two groups above. Two optional dates, in SchCol9
                ' and SchCol10, follow the amounts.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "SHDtlsAnyTimePrevYearUC")

                    textWriter.WriteElementString(STRVAR & "ShareholderName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "ResidentialStatus", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "ShareType", dRow("SchCol3").ToString())
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol4").ToString())
                    ' Val reads only the leading numeric part, and the resulting Double is turned
                    ' back into text when written. So "1500" stays 1500, "1,500" becomes 1 because
                    ' Val stops at the comma, and a blank cell becomes 0 instead of an empty
                    ' element. The share counts in the other groups are written as their raw text.
                    textWriter.WriteElementString(STRVAR & "NumberOfSharesHeld", Val(dRow("SchCol5").ToString()))
                    textWriter.WriteElementString(STRVAR & "FaceValuePerShare", dRow("SchCol6").ToString())
                    textWriter.WriteElementString(STRVAR & "IssuePricePerShare", dRow("SchCol7").ToString())
                    textWriter.WriteElementString(STRVAR & "AmountReceived", dRow("SchCol8").ToString())
                    If IsDate(dRow("SchCol9").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AllotmentDate", Format(CDate(dRow("SchCol9").ToString()), "yyyy-MM-dd"))
                    End If
                    ' The cessation date is optional just like the allotment date. CessationMode
                    ' and NewShareholderPAN after it are written even when blank.
                    If IsDate(dRow("SchCol10").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "CeaseShareholderDate", Format(CDate(dRow("SchCol10").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "CessationMode", dRow("SchCol11").ToString())
                    textWriter.WriteElementString(STRVAR & "NewShareholderPAN", dRow("SchCol12").ToString())

                    textWriter.WriteEndElement()
                Next
                ' Closes ShrhldngUnlistedCompany after the last unlisted-company detail element.
                textWriter.WriteEndElement()
            End If
            ' Cleared so the start-up scan starts fresh rather than inheriting the
            ' unlisted-company result.
            dTypeCalled = False
            For Each dRow2 As DataRow In dtRows
                ' These three start-up names match the three Select filters inside the If below.
                If dRow2("SchName") = "DtlsSHEndPreviousYearSU" Or dRow2("SchName") = "DtlsShareAppMoneyAlltEndPrvYr" Or dRow2("SchName") = "SHDtlsAnyTimePrevYearSU" Then
                    dTypeCalled = True
                    Exit For
                End If

            Next
            ' The start-up wrapper is written only when at least one start-up row exists. Unlike
            ' the unlisted-company wrapper, it carries no flag element of its own.
            If dTypeCalled = True Then
                textWriter.WriteStartElement(STRVAR & "ShrhldngStartUps")

                ' Start-up holders have a category in SchCol2 where the unlisted group has
                ' residential status. They also add paid-up value and share premium in SchCol10
                ' and SchCol11.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsSHEndPreviousYearSU")

                    textWriter.WriteElementString(STRVAR & "ShareholderName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "ShareholderCategory", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "ShareType", dRow("SchCol3").ToString())
                    If dRow("SchCol4").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShareTypeOthers", dRow("SchCol4").ToString())
                    End If
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol5").ToString())
                    If IsDate(dRow("SchCol6").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AllotmentDate", Format(CDate(dRow("SchCol6").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "NumberOfSharesHeld", dRow("SchCol7").ToString())
                    textWriter.WriteElementString(STRVAR & "FaceValuePerShare", dRow("SchCol8").ToString())
                    textWriter.WriteElementString(STRVAR & "IssuePricePerShare", dRow("SchCol9").ToString())
                    textWriter.WriteElementString(STRVAR & "PaidUpValuePerShare", dRow("SchCol10").ToString())
                    textWriter.WriteElementString(STRVAR & "SharePremium", dRow("SchCol11").ToString())

                    textWriter.WriteEndElement()
                Next

                ' Column map: SchCol1 applicant, SchCol2 category, SchCol3 type, SchCol4 optional
                ' other type, SchCol5 PAN, SchCol6 optional date, and SchCol7 to SchCol11 the
                ' count, face value, proposed price, application money and premium.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsShareAppMoneyAlltEndPrvYr")

                    textWriter.WriteElementString(STRVAR & "ApplicantName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "ApplicantCategory", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "ShareType", dRow("SchCol3").ToString())
                    If dRow("SchCol4").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShareTypeOthers", dRow("SchCol4").ToString())
                    End If
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol5").ToString())
                    If IsDate(dRow("SchCol6").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "ApplicationDate", Format(CDate(dRow("SchCol6").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "NumberOfSharesApplied", dRow("SchCol7").ToString())
                    textWriter.WriteElementString(STRVAR & "FaceValuePerShare", dRow("SchCol8").ToString())
                    textWriter.WriteElementString(STRVAR & "ProposedIssuePrice", dRow("SchCol9").ToString())
                    textWriter.WriteElementString(STRVAR & "ShareApplicationMoney", dRow("SchCol10").ToString())
                    textWriter.WriteElementString(STRVAR & "ShareApplicationPremium", dRow("SchCol11").ToString())

                    textWriter.WriteEndElement()
                Next
                ' Like its unlisted counterpart, this group has no "others" column, so PAN sits in
                ' SchCol4 and the allotment date in SchCol5. SchCol10 is the optional cessation
                ' date, and SchCol11 and SchCol12 are always written.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "SHDtlsAnyTimePrevYearSU")

                    textWriter.WriteElementString(STRVAR & "ShareholderName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "ShareholderCategory", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "ShareType", dRow("SchCol3").ToString())
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol4").ToString())
                    If IsDate(dRow("SchCol5").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AllotmentDate", Format(CDate(dRow("SchCol5").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "NumberOfSharesHeld", dRow("SchCol6").ToString())
                    textWriter.WriteElementString(STRVAR & "FaceValuePerShare", dRow("SchCol7").ToString())
                    textWriter.WriteElementString(STRVAR & "IssuePricePerShare", dRow("SchCol8").ToString())
                    textWriter.WriteElementString(STRVAR & "PaidUpValuePerShare", dRow("SchCol9").ToString())
                    If IsDate(dRow("SchCol10").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "CeaseShareholderDate", Format(CDate(dRow("SchCol10").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "CessationMode", dRow("SchCol11").ToString())
                    textWriter.WriteElementString(STRVAR & "NewShareholderPAN", dRow("SchCol12").ToString())

                    textWriter.WriteEndElement()
                Next
                ' Closes ShrhldngStartUps.
                textWriter.WriteEndElement()
            End If

            textWriter.WriteEndElement()
        Else
            ' With no SH rows, this writes the same flag as the populated branch inside an
            ' otherwise empty ShrhldngUnlistedCompany. No ShrhldngStartUps element is produced in
            ' this case.
            textWriter.WriteStartElement(STRVAR & "ScheduleSH")

            textWriter.WriteStartElement(STRVAR & "ShrhldngUnlistedCompany")

            ' This reads the same cell with the same mapping as the populated branch, so the flag
            ' value does not depend on whether any SH rows exist.
            If sprNatureOFCompany_Sheet1.Cells(8, 1).Text <> "" Then
                textWriter.WriteElementString(STRVAR & "SHUnlistedCompanyFlag", IIf(sprNatureOFCompany_Sheet1.Cells(8, 1).Text = "Yes", "Y", "N"))
            Else
                textWriter.WriteElementString(STRVAR & "SHUnlistedCompanyFlag", "")
            End If

            textWriter.WriteEndElement()

            ' Closes ScheduleSH, leaving the writer ready for the sibling ScheduleAL element.
            textWriter.WriteEndElement()
        End If

        ' The AL half reuses dtRows and dTypeCalled. The array is refilled with AL rows and the
        ' flag is cleared, so nothing carries over from the SH scans.
        dtRows = dtScheduleSH_AL.Select("SchType = 'AL'", "")
        dTypeCalled = False
        If dtRows.Length > 0 Then
            textWriter.WriteStartElement(STRVAR & "ScheduleAL")

            ' In the AL half this wrapper is closed unconditionally after the unlisted-company
            ' block. The start-up block that follows is therefore always its sibling, never its
            ' child.
            textWriter.WriteStartElement(STRVAR & "AsstLiabilitiesUnlistedCompany")

            ' Cell (9, 1) uses the same Yes to Y, other non-empty to N, empty to empty mapping as
            ' the SH flag.
            If sprNatureOFCompany_Sheet1.Cells(9, 1).Text <> "" Then
                textWriter.WriteElementString(STRVAR & "ALUnlistedCompanyFlag", IIf(sprNatureOFCompany_Sheet1.Cells(9, 1).Text = "Yes", "Y", "N"))
            Else
                textWriter.WriteElementString(STRVAR & "ALUnlistedCompanyFlag", "")
            End If

            ' Scans for any of the ten unlisted-company AL SchNames, which are the same ten
            ' queried one by one inside the If, and stops at the first hit.
            For Each dRow2 As DataRow In dtRows
                If dRow2("SchName").ToString() = "DtlsBldLandResHouseUC" Or dRow2("SchName") = "DtlsBldLandNotResHouseUC" Or dRow2("SchName") = "DtlsListedEquitySharesUC" Or dRow2("SchName") = "DtlsUnListedEquitySharesUC" Or dRow2("SchName") = "DtlsOtherSecuritiesUC" Or dRow2("SchName") = "DtlsCapitalContributionOthEntityUC" Or dRow2("SchName") = "DtlsLoansAdvancesUC" Or dRow2("SchName") = "DtlsVehiclestransportUC" Or dRow2("SchName") = "DtlsJewelleryArchCollectionsUC" Or dRow2("SchName") = "DtlsLiabilitiesUC" Then
                    dTypeCalled = True
                    Exit For
                End If

            Next
            If dTypeCalled = True Then
                ' Property group column map: SchCol1 address, SchCol2 pin code, SchCol3 optional
                ' acquisition date, SchCol4 cost, SchCol5 purpose.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsBldLandResHouseUC")

                    textWriter.WriteElementString(STRVAR & "Address", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "PinCode", dRow("SchCol2").ToString())
                    If IsDate(dRow("SchCol3").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AcquisitionDate", Format(CDate(dRow("SchCol3").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "AcquisitionCost", dRow("SchCol4").ToString())
                    textWriter.WriteElementString(STRVAR & "Purpose", dRow("SchCol5").ToString())
                    textWriter.WriteEndElement()
                Next
                ' Uses the same five-column layout as the residential group, written under its own
                ' element name.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsBldLandNotResHouseUC")

                    textWriter.WriteElementString(STRVAR & "Address", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "PinCode", dRow("SchCol2").ToString())
                    If IsDate(dRow("SchCol3").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AcquisitionDate", Format(CDate(dRow("SchCol3").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "AcquisitionCost", dRow("SchCol4").ToString())
                    textWriter.WriteElementString(STRVAR & "Purpose", dRow("SchCol5").ToString())
                    textWriter.WriteEndElement()
                Next
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'", "")
                ' Listed equity rows have no name or PAN column. The three opening-balance values
                ' are always written. The acquired, transferred and closing fields in SchCol4 to
                ' SchCol12 are each written only when non-empty, so a row holding just an opening
                ' balance yields three child elements.
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsListedEquitySharesUC")
                    textWriter.WriteElementString(STRVAR & "OpenBalNumberOfShares", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "OpenBalShareType", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "OpenBalAcquisitionCost", dRow("SchCol3").ToString())
                    If dRow("SchCol4").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShrsAcqNumberOfShares", dRow("SchCol4").ToString())
                    End If
                    If dRow("SchCol5").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShrsAcqShareType", dRow("SchCol5").ToString())
                    End If
                    If dRow("SchCol6").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShrsAcqAcquisitionCost", dRow("SchCol6").ToString())
                    End If
                    If dRow("SchCol7").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShrsTrsNumberOfShares", dRow("SchCol7").ToString())
                    End If
                    If dRow("SchCol8").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShrsTrsShareType", dRow("SchCol8").ToString())
                    End If
                    If dRow("SchCol9").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShrsTrsSaleConsdr", dRow("SchCol9").ToString())
                    End If
                    If dRow("SchCol10").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ClBalNumberOfShares", dRow("SchCol10").ToString())
                    End If
                    If dRow("SchCol11").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ClBalShareType", dRow("SchCol11").ToString())
                    End If
                    If dRow("SchCol12").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ClBalAcquisitionCost", dRow("SchCol12").ToString())
                    End If

                    textWriter.WriteEndElement()
                Next
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'", "")
                ' For unlisted equity, SchCol1 to SchCol4 are always written, as are the closing
                ' balances in SchCol12 and SchCol13. The purchase and transfer fields in between
                ' appear only when filled.
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsUnListedEquitySharesUC")
                    textWriter.WriteElementString(STRVAR & "CompanyName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "OpenBalNumberOfShares", dRow("SchCol3").ToString())
                    textWriter.WriteElementString(STRVAR & "OpenBalAcquisitionCost", dRow("SchCol4").ToString())
                    If dRow("SchCol5").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShrsAcqNumberOfShares", dRow("SchCol5").ToString())
                    End If
                    ' The subscription date is written only when SchCol6 parses as a date, so a
                    ' blank or malformed date leaves the row without that element instead of
                    ' failing.
                    If IsDate(dRow("SchCol6").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "SubscriptionPurchaseDate", Format(CDate(dRow("SchCol6").ToString()), "yyyy-MM-dd"))
                    End If
                    If dRow("SchCol7").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "FaceValuePerShare", dRow("SchCol7").ToString())
                    End If
                    If dRow("SchCol8").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "IssuePricePerShare", dRow("SchCol8").ToString())
                    End If
                    If dRow("SchCol9").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "PurchasePricePerShare", dRow("SchCol9").ToString())
                    End If
                    If dRow("SchCol10").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShrsTrsNumberOfShares", dRow("SchCol10").ToString())
                    End If
                    If dRow("SchCol11").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "SaleConsideration", dRow("SchCol11").ToString())
                    End If
                    ' Closing balances are written even when blank, unlike the optional movement
                    ' fields above them.
                    textWriter.WriteElementString(STRVAR & "ClBalNumberOfShares", dRow("SchCol12").ToString())
                    textWriter.WriteElementString(STRVAR & "ClBalAcquisitionCost", dRow("SchCol13").ToString())
                    textWriter.WriteEndElement()
                Next
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'", "")
                ' Other securities start with a type and an optional "others" text in SchCol2, so
                ' each field sits one column later than in unlisted equity. The closing balances
                ' land in SchCol13 and SchCol14.
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsOtherSecuritiesUC")
                    textWriter.WriteElementString(STRVAR & "SecuritiesType", dRow("SchCol1").ToString())
                    If dRow("SchCol2").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "SecuritiesTypeOthers", dRow("SchCol2").ToString())
                    End If
                    ' The listed or unlisted flag is copied as stored. Unlike the grid flags, no
                    ' Yes to Y mapping is applied here.
                    textWriter.WriteElementString(STRVAR & "ListedUnlistedFlag", dRow("SchCol3").ToString())
                    textWriter.WriteElementString(STRVAR & "OpenBalNumberOfSecurities", dRow("SchCol4").ToString())
                    textWriter.WriteElementString(STRVAR & "OpenBalAcquisitionCost", dRow("SchCol5").ToString())
                    If dRow("SchCol6").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShrsAcqNumberOfSecurities", dRow("SchCol6").ToString())
                    End If
                    If IsDate(dRow("SchCol7").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "SubscriptionPurchaseDate", Format(CDate(dRow("SchCol7").ToString()), "yyyy-MM-dd"))
                    End If
                    If dRow("SchCol8").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "FaceValuePerShare", dRow("SchCol8").ToString())
                    End If
                    If dRow("SchCol9").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "IssuePriceSecurity", dRow("SchCol9").ToString())
                    End If
                    If dRow("SchCol10").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "PurchasePricePerSecurity", dRow("SchCol10").ToString())
                    End If
                    If dRow("SchCol11").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "ShrsTrsNumberOfSecurities", dRow("SchCol11").ToString())
                    End If
                    If dRow("SchCol12").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "SaleConsideration", dRow("SchCol12").ToString())
                    End If
                    textWriter.WriteElementString(STRVAR & "ClBalNumberOfSecurities", dRow("SchCol13").ToString())
                    textWriter.WriteElementString(STRVAR & "ClBalAcquisitionCost", dRow("SchCol14").ToString())
                    textWriter.WriteEndElement()
                Next


                ' Capital contribution column map: SchCol1 entity, SchCol2 PAN, SchCol3 opening
                ' balance, SchCol4 contributed, SchCol5 withdrawn, SchCol6 profit, loss or
                ' dividend, SchCol7 closing balance. All seven are always written.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsCapitalContributionOthEntityUC")

                    textWriter.WriteElementString(STRVAR & "EntityName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "OpeningBalance", dRow("SchCol3").ToString())
                    textWriter.WriteElementString(STRVAR & "AmtContributedDrgTheYr", dRow("SchCol4").ToString())

                    textWriter.WriteElementString(STRVAR & "AmtWithdrawnDrgTheYr", dRow("SchCol5").ToString())
                    textWriter.WriteElementString(STRVAR & "AmtprofitLossDividend", dRow("SchCol6").ToString())
                    textWriter.WriteElementString(STRVAR & "ClosingBalance", dRow("SchCol7").ToString())

                    textWriter.WriteEndElement()
                Next
                ' Loans and advances use the same eight-column layout as the liabilities group at
                ' the end of this block: person, PAN, opening balance, received, paid, interest
                ' credited, closing balance, rate.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsLoansAdvancesUC")

                    textWriter.WriteElementString(STRVAR & "PersonName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "OpeningBalance", dRow("SchCol3").ToString())
                    textWriter.WriteElementString(STRVAR & "AmountReceived", dRow("SchCol4").ToString())
                    textWriter.WriteElementString(STRVAR & "AmountPaid", dRow("SchCol5").ToString())
                    textWriter.WriteElementString(STRVAR & "InterestCredited", dRow("SchCol6").ToString())
                    textWriter.WriteElementString(STRVAR & "ClosingBalance", dRow("SchCol7").ToString())
                    textWriter.WriteElementString(STRVAR & "InterestRate", dRow("SchCol8").ToString())

                    textWriter.WriteEndElement()
                Next
                ' Vehicle rows: SchCol2 is the optional "others" text, SchCol5 the optional
                ' acquisition date, and the rest are always written.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsVehiclestransportUC")
                    textWriter.WriteElementString(STRVAR & "AssetParticulars", dRow("SchCol1").ToString())
                    If dRow("SchCol2").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "AssetParticularsOthers", dRow("SchCol2").ToString())
                    End If
                    textWriter.WriteElementString(STRVAR & "RegNumVehicle", dRow("SchCol3").ToString())
                    textWriter.WriteElementString(STRVAR & "AcquisitionCost", dRow("SchCol4").ToString())
                    If IsDate(dRow("SchCol5").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AcquisitionDate", Format(CDate(dRow("SchCol5").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "Purpose", dRow("SchCol6").ToString())
                    textWriter.WriteEndElement()
                Next
                ' Jewellery and collection rows use the vehicle layout, except that SchCol3 holds
                ' a quantity instead of a registration number.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsJewelleryArchCollectionsUC")
                    textWriter.WriteElementString(STRVAR & "AssetParticulars", dRow("SchCol1").ToString())
                    If dRow("SchCol2").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "AssetParticularsOthers", dRow("SchCol2").ToString())
                    End If
                    textWriter.WriteElementString(STRVAR & "Quantity", dRow("SchCol3").ToString())
                    textWriter.WriteElementString(STRVAR & "AcquisitionCost", dRow("SchCol4").ToString())
                    If IsDate(dRow("SchCol5").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AcquisitionDate", Format(CDate(dRow("SchCol5").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "Purpose", dRow("SchCol6").ToString())
                    textWriter.WriteEndElement()
                Next
                ' Same column layout as the loans group above, written under the liabilities
                ' element name.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsLiabilitiesUC")
                    textWriter.WriteElementString(STRVAR & "PersonName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "OpeningBalance", dRow("SchCol3").ToString())
                    textWriter.WriteElementString(STRVAR & "AmountReceived", dRow("SchCol4").ToString())
                    textWriter.WriteElementString(STRVAR & "AmountPaid", dRow("SchCol5").ToString())
                    textWriter.WriteElementString(STRVAR & "InterestCredited", dRow("SchCol6").ToString())
                    textWriter.WriteElementString(STRVAR & "ClosingBalance", dRow("SchCol7").ToString())
                    textWriter.WriteElementString(STRVAR & "InterestRate", dRow("SchCol8").ToString())
                    textWriter.WriteEndElement()
                Next

            End If


            ' Closes AsstLiabilitiesUnlistedCompany whether or not any unlisted-company detail
            ' rows were found. When AL rows exist, this wrapper therefore always holds at least
            ' the flag.
            textWriter.WriteEndElement()
            ' Cleared before the start-up scan so the unlisted-company result does not decide
            ' whether the start-up wrapper is written.
            dTypeCalled = False
            For Each dRow2 As DataRow In dtRows
                ' These are the nine start-up AL SchNames, matching the nine Select filters inside
                ' the If below.
                If dRow2("SchName").ToString() = "DtlsBldLandResHouseSU" Or dRow2("SchName") = "DtlsBldLandNotResHouseSU" Or dRow2("SchName") = "DtlsLoansAdvancesSU" Or dRow2("SchName") = "DtlsCapitalContributionSU" Or dRow2("SchName") = "DtlsAcqustSharesSecuritiesSU" Or dRow2("SchName") = "DtlsVehiclestransportSU" Or dRow2("SchName") = "DtlsJewelleryAcquiredSU" Or dRow2("SchName") = "DtlsArchaeologicalCollctSU" Or dRow2("SchName") = "DtlsLiabilitiesSU" Then
                    dTypeCalled = True
                    Exit For
                End If
            Next
            ' If AL rows exist but none is a start-up kind, AsstLiabilitiesStartUps is left out
            ' entirely. The no-rows branch below, by contrast, writes it with only its flag.
            If dTypeCalled = True Then
                textWriter.WriteStartElement(STRVAR & "AsstLiabilitiesStartUps")

                ' In this branch the start-up flag from cell (10, 1) is written only when start-up
                ' rows exist. It is the wrapper's first child and uses the same mapping as the
                ' other flags.
                If sprNatureOFCompany_Sheet1.Cells(10, 1).Text <> "" Then
                    textWriter.WriteElementString(STRVAR & "ALStartUpsFlag", IIf(sprNatureOFCompany_Sheet1.Cells(10, 1).Text = "Yes", "Y", "N"))
                Else
                    textWriter.WriteElementString(STRVAR & "ALStartUpsFlag", "")
                End If

                ' Start-up property rows extend the unlisted layout with a transfer flag in
                ' SchCol6 and an optional transfer date in SchCol7.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsBldLandResHouseSU")
                    textWriter.WriteElementString(STRVAR & "Address", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "PinCode", dRow("SchCol2").ToString())
                    If IsDate(dRow("SchCol3").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AcquisitionDate", Format(CDate(dRow("SchCol3").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "AcquisitionCost", dRow("SchCol4").ToString())
                    textWriter.WriteElementString(STRVAR & "Purpose", dRow("SchCol5").ToString())
                    textWriter.WriteElementString(STRVAR & "TransferFlag", dRow("SchCol6").ToString())
                    If IsDate(dRow("SchCol7").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "TransferDate", Format(CDate(dRow("SchCol7").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteEndElement()
                Next
                ' Same seven-column layout as the residential start-up group above.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsBldLandNotResHouseSU")
                    textWriter.WriteElementString(STRVAR & "Address", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "PinCode", dRow("SchCol2").ToString())
                    If IsDate(dRow("SchCol3").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AcquisitionDate", Format(CDate(dRow("SchCol3").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "AcquisitionCost", dRow("SchCol4").ToString())
                    textWriter.WriteElementString(STRVAR & "Purpose", dRow("SchCol5").ToString())
                    textWriter.WriteElementString(STRVAR & "TransferFlag", dRow("SchCol6").ToString())
                    If IsDate(dRow("SchCol7").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "TransferDate", Format(CDate(dRow("SchCol7").ToString()), "yyyy-MM-dd"))
                    End If

                    textWriter.WriteEndElement()
                Next
                ' Start-up loans column map: SchCol3 loan date, SchCol4 and SchCol5 amounts,
                ' SchCol6 flag, SchCol7 optional repayment date, SchCol8 closing balance, SchCol9
                ' rate.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsLoansAdvancesSU")
                    textWriter.WriteElementString(STRVAR & "PersonName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol2").ToString())
                    ' This date is converted without an IsDate check. Every DtlsLoansAdvancesSU
                    ' row therefore needs a parseable SchCol3; otherwise CDate raises an exception
                    ' and the method exits with the current elements still open.
                    textWriter.WriteElementString(STRVAR & "LoansAdvancesDate", Format(CDate(dRow("SchCol3").ToString()), "yyyy-MM-dd"))
                    textWriter.WriteElementString(STRVAR & "AmtLoansAdvances", dRow("SchCol4").ToString())
                    textWriter.WriteElementString(STRVAR & "Amount", dRow("SchCol5").ToString())
                    textWriter.WriteElementString(STRVAR & "LoansAdvancesFlag", dRow("SchCol6").ToString())
                    ' The repayment date, by contrast, is optional and is left out when it does
                    ' not parse.
                    If IsDate(dRow("SchCol7").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "RepaymentDate", Format(CDate(dRow("SchCol7").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "ClosingBalance", dRow("SchCol8").ToString())
                    textWriter.WriteElementString(STRVAR & "InterestRate", dRow("SchCol9").ToString())

                    textWriter.WriteEndElement()
                Next
                ' The contribution date is optional here. The four amounts after it are always
                ' written, even when blank.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsCapitalContributionSU")

                    textWriter.WriteElementString(STRVAR & "EntityName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol2").ToString())
                    If IsDate(dRow("SchCol3").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "CapitalContributionDate", Format(CDate(dRow("SchCol3").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "AmtContribution", dRow("SchCol4").ToString())
                    textWriter.WriteElementString(STRVAR & "AmtWithdrawn", dRow("SchCol5").ToString())
                    textWriter.WriteElementString(STRVAR & "AmtprofitLossDividend", dRow("SchCol6").ToString())
                    textWriter.WriteElementString(STRVAR & "ClosingBalance", dRow("SchCol7").ToString())

                    textWriter.WriteEndElement()
                Next
                ' Acquired shares column map: SchCol1 entity, SchCol2 PAN, SchCol3 type, SchCol4
                ' optional other type, SchCol5 count, SchCol6 cost, SchCol7 optional acquisition
                ' date, SchCol8 transfer flag, SchCol9 optional transfer date, SchCol10 closing
                ' balance.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsAcqustSharesSecuritiesSU")
                    textWriter.WriteElementString(STRVAR & "EntityCompanyName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "SharesSecuritiesType", dRow("SchCol3").ToString())
                    If dRow("SchCol4").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "SharesSecuritiesTypeOthers", dRow("SchCol4").ToString())
                    End If
                    textWriter.WriteElementString(STRVAR & "NumSharesSecuritiesAcq", dRow("SchCol5").ToString())
                    textWriter.WriteElementString(STRVAR & "AcquisitionCost", dRow("SchCol6").ToString())
                    If IsDate(dRow("SchCol7").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AcquisitionDate", Format(CDate(dRow("SchCol7").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "TransferFlag", dRow("SchCol8").ToString())
                    If IsDate(dRow("SchCol9").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "TransferDate", Format(CDate(dRow("SchCol9").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "ClosingBalance", dRow("SchCol10").ToString())
                    textWriter.WriteEndElement()
                Next
                ' Start-up vehicles follow the unlisted vehicle layout, then add a transfer flag
                ' in SchCol7 and an optional transfer date in SchCol8.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsVehiclestransportSU")
                    textWriter.WriteElementString(STRVAR & "AssetParticulars", dRow("SchCol1").ToString())
                    If dRow("SchCol2").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "AssetParticularsOthers", dRow("SchCol2").ToString())
                    End If
                    textWriter.WriteElementString(STRVAR & "RegNumVehicle", dRow("SchCol3").ToString())
                    textWriter.WriteElementString(STRVAR & "AcquisitionCost", dRow("SchCol4").ToString())
                    If IsDate(dRow("SchCol5").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AcquisitionDate", Format(CDate(dRow("SchCol5").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "Purpose", dRow("SchCol6").ToString())
                    textWriter.WriteElementString(STRVAR & "TransferFlag", dRow("SchCol7").ToString())
                    If IsDate(dRow("SchCol8").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "TransferDate", Format(CDate(dRow("SchCol8").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteEndElement()
                Next
                ' Acquired jewellery has no "others" column, so quantity is in SchCol2, cost in
                ' SchCol3 and the acquisition date in SchCol4. This is one position earlier than
                ' in the archaeological group below.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsJewelleryAcquiredSU")

                    textWriter.WriteElementString(STRVAR & "AssetParticulars", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "Quantity", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "AcquisitionCost", dRow("SchCol3").ToString())
                    If IsDate(dRow("SchCol4").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AcquisitionDate", Format(CDate(dRow("SchCol4").ToString()), "yyyy-MM-dd"))

                    End If
                    textWriter.WriteElementString(STRVAR & "Purpose", dRow("SchCol5").ToString())
                    textWriter.WriteElementString(STRVAR & "TransferFlag", dRow("SchCol6").ToString())
                    ' The transfer date is optional. The closing balance in SchCol8 is always
                    ' written.
                    If IsDate(dRow("SchCol7").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "TransferDate", Format(CDate(dRow("SchCol7").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "ClosingBalance", dRow("SchCol8").ToString())

                    textWriter.WriteEndElement()
                Next
                ' Archaeological collections keep an optional "others" text in SchCol2. The
                ' transfer flag is in SchCol7, the optional transfer date in SchCol8 and the
                ' closing balance in SchCol9.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsArchaeologicalCollctSU")
                    textWriter.WriteElementString(STRVAR & "AssetParticulars", dRow("SchCol1").ToString())
                    If dRow("SchCol2").ToString() <> "" Then
                        textWriter.WriteElementString(STRVAR & "AssetParticularsOthers", dRow("SchCol2").ToString())
                    End If
                    textWriter.WriteElementString(STRVAR & "Quantity", dRow("SchCol3").ToString())
                    textWriter.WriteElementString(STRVAR & "AcquisitionCost", dRow("SchCol4").ToString())
                    If IsDate(dRow("SchCol5").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "AcquisitionDate", Format(CDate(dRow("SchCol5").ToString()), "yyyy-MM-dd"))

                    End If
                    textWriter.WriteElementString(STRVAR & "Purpose", dRow("SchCol6").ToString())
                    textWriter.WriteElementString(STRVAR & "TransferFlag", dRow("SchCol7").ToString())
                    If IsDate(dRow("SchCol8").ToString()) Then
                        textWriter.WriteElementString(STRVAR & "TransferDate", Format(CDate(dRow("SchCol8").ToString()), "yyyy-MM-dd"))
                    End If
                    textWriter.WriteElementString(STRVAR & "ClosingBalance", dRow("SchCol9").ToString())
                    textWriter.WriteEndElement()
                Next
                ' Uses the same eight-column liabilities layout as the unlisted group, under the
                ' start-up element name.
                dtChildRows = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'", "")
                For Each dRow As DataRow In dtChildRows
                    textWriter.WriteStartElement(STRVAR & "DtlsLiabilitiesSU")
                    textWriter.WriteElementString(STRVAR & "PersonName", dRow("SchCol1").ToString())
                    textWriter.WriteElementString(STRVAR & "PAN", dRow("SchCol2").ToString())
                    textWriter.WriteElementString(STRVAR & "OpeningBalance", dRow("SchCol3").ToString())
                    textWriter.WriteElementString(STRVAR & "AmountReceived", dRow("SchCol4").ToString())
                    textWriter.WriteElementString(STRVAR & "AmountPaid", dRow("SchCol5").ToString())
                    textWriter.WriteElementString(STRVAR & "InterestCredited", dRow("SchCol6").ToString())
                    textWriter.WriteElementString(STRVAR & "ClosingBalance", dRow("SchCol7").ToString())
                    textWriter.WriteElementString(STRVAR & "InterestRate", dRow("SchCol8").ToString())
                    textWriter.WriteEndElement()
                Next
                ' Closes AsstLiabilitiesStartUps.
                textWriter.WriteEndElement()
            End If


            ' Closes ScheduleAL, returning the writer to the caller's enclosing element.
            textWriter.WriteEndElement()
        Else

            ' With no AL rows, this writes a skeleton in which both wrappers are present, each
            ' holding only its flag, read from cells (9, 1) and (10, 1) respectively.
            textWriter.WriteStartElement(STRVAR & "ScheduleAL")

            textWriter.WriteStartElement(STRVAR & "AsstLiabilitiesUnlistedCompany")


            ' Same cell and mapping as the populated branch, so the flag does not depend on
            ' whether any AL rows exist.
            If sprNatureOFCompany_Sheet1.Cells(9, 1).Text <> "" Then
                textWriter.WriteElementString(STRVAR & "ALUnlistedCompanyFlag", IIf(sprNatureOFCompany_Sheet1.Cells(9, 1).Text = "Yes", "Y", "N"))
            Else
                textWriter.WriteElementString(STRVAR & "ALUnlistedCompanyFlag", "")
            End If

            textWriter.WriteEndElement()

            ' In this branch the start-up wrapper is always written, even though it has no detail
            ' rows.
            textWriter.WriteStartElement(STRVAR & "AsstLiabilitiesStartUps")

            If sprNatureOFCompany_Sheet1.Cells(10, 1).Text <> "" Then
                textWriter.WriteElementString(STRVAR & "ALStartUpsFlag", IIf(sprNatureOFCompany_Sheet1.Cells(10, 1).Text = "Yes", "Y", "N"))
            Else
                textWriter.WriteElementString(STRVAR & "ALStartUpsFlag", "")
            End If
            textWriter.WriteEndElement()

            ' Closes ScheduleAL after the two flag-only wrappers.
            textWriter.WriteEndElement()

        End If

    End Sub

End Class
