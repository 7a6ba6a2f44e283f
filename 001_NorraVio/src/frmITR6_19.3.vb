' Reads the shareholding schedule and the assets-and-liabilities schedule of a loaded XML return
' into one in-memory DataTable, and sets three Yes/No cells on a grid sheet. The single method
' first fetches the table through Connect.GetTable so that new rows get its columns. It then walks
' the ScheduleSH element and after it the ScheduleAL element, matching element names once the
' prefix strVar is removed. Every detail element that has children becomes one row, keyed by
' AssesseeNo and AY, tagged with SchType "SH" or "AL" and with SchName set to the element name;
' its known children fill numbered SchCol columns whose meaning depends on SchName. The fields
' strsql, dtScheduleSH_AL, strAY and intAssesseeNo, and the grid sheet, are shared with the rest
' of the class, and the result is left in dtScheduleSH_AL without being written back to the
' database here.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Security


Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills dtScheduleSH_AL from the XML and sets the flag cells; it returns nothing, so callers
    ''' read the outcome from the shared table and the grid. strVar is put in front of the element
    ''' names in each XPath query and also stripped from every element name before matching, so it
    ''' must be the prefix the document's elements actually carry. When that prefix contains a
    ''' colon, it must also be bound in nsmgr. strAY and intAssesseeNo must be set before the call,
    ''' because every new row copies them.
    ''' </summary>
    Private Sub ImportScheduleSH_AL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' While this is in force, a runtime error in any statement does not end the method;
        ' execution moves on to the following statement. A missing element, a value a column
        ' cannot take or a failed conversion therefore leaves that one step undone while the
        ' import carries on. The caller gets no exception to signal that anything was skipped.
        On Error Resume Next
        Dim docNode, subNode1, subNode As XmlNode
        ' Finds the first ScheduleSH element at any depth, since "//" searches the whole document.
        ' With a prefix such as "p:" the query becomes //p:ScheduleSH, and nothing matches unless
        ' nsmgr maps p to the namespace the document uses.
        docNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSH", nsmgr)
        Dim c1 As Double
        ' The value -1 goes only into the query below. Double.ToString renders it as "-1", so the
        ' query asks for rows stored under AssesseeNo -1 for the current year.
        c1 = -1
        ' Doubling each single quote keeps strAY inside one SQL string literal; a year text of
        ' ab'c would be sent as 'ab''c'. AssesseeNo is inserted without quotes because it is
        ' written as plain digits.
        strsql = "select * from ScheduleSH_AL where AssesseeNo=" & c1.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtScheduleSH_AL = New DataTable
        ' The returned table supplies the columns that every NewRow call below relies on,
        ' including AssesseeNo, AY, SchType, SchName and the SchCol columns up to SchCol14. Any
        ' rows already stored under AssesseeNo -1 for this year stay in the table, next to the
        ' imported rows, because nothing here clears it.
        dtScheduleSH_AL = Connect.GetTable(strsql)
        ' The shareholding part is walked only when ScheduleSH has children. An empty ScheduleSH
        ' adds no SH rows and leaves the row 8 flag cell as it was.
        If docNode.HasChildNodes = True Then
            ' The upper bound is evaluated once, when the loop starts, while the body runs the
            ' same XPath query again for each index. This works because nothing here changes the
            ' document, so the list counted and the list indexed stay the same. The loop counters
            ' here and in the inner loops are Short, which covers child indexes up to 32767.
            For x As Short = 0 To (XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSH", nsmgr).ChildNodes.Count - 1) Step +1
                ' ChildNodes holds every kind of node, not only elements. A text or comment node
                ' under ScheduleSH is named "#text" or "#comment", matches no case below and is
                ' passed over.
                subNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSH", nsmgr).ChildNodes(x)
                ' Removing strVar lets the cases use bare element names: with strVar "p:", the
                ' name "p:ShrhldngStartUps" becomes "ShrhldngStartUps". Replace removes every
                ' occurrence, not just a leading one, so the match depends on strVar not also
                ' appearing inside the element names. Children whose names match no case are
                ' skipped without notice.
                Select Case subNode.Name.Replace(strVar, "")
                    ' Covers the unlisted-company part of the shareholding schedule: one Yes/No
                    ' flag and three kinds of repeating detail elements, each handled in the order
                    ' it appears in the document.
                    Case "ShrhldngUnlistedCompany" '-------------------------ShrhldngUnlistedCompany-------------------------------------'
                        If subNode.HasChildNodes = True Then
                            ' Each detail element met in this loop is handled on its own. Three
                            ' DtlsSHEndPreviousYearUC siblings therefore give three separate rows,
                            ' added in the order they appear.
                            For x1 As Short = 0 To subNode.ChildNodes.Count - 1 Step +1
                                Select Case subNode.ChildNodes(x1).Name.Replace(strVar, "")
                                    ' This flag goes to row 8, column 1 of the grid sheet. The two
                                    ' asset-and-liability flags further down use rows 9 and 10 of
                                    ' the same column.
                                    Case "SHUnlistedCompanyFlag"
                                        ' Only the exact texts "N" and "Y" change the cell. Any
                                        ' other text, including lowercase or padded values, leaves
                                        ' whatever the cell already showed.
                                        If subNode.ChildNodes(x1).InnerText = "N" Then
                                            sprNatureOFCompany_Sheet1.Cells(8, 1).Text = "No"
                                        ElseIf subNode.ChildNodes(x1).InnerText = "Y" Then
                                            sprNatureOFCompany_Sheet1.Cells(8, 1).Text = "Yes"
                                        End If
                                    ' Each shareholder element at the end of the previous year
                                    ' becomes one row. The row is built only when the element has
                                    ' children, so an empty element adds nothing.
                                    Case "DtlsSHEndPreviousYearUC"
                                        ' subNode1 is reassigned in every detail case and is read
                                        ' only inside the case that set it, so no value carries
                                        ' over from one element to the next.
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            ' NewRow gives a detached row with the table's
                                            ' columns. It joins the table only at Rows.Add below,
                                            ' so a row left unfinished before that point never
                                            ' shows up in the table.
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            ' The key fields come from the form's current assessee
                                            ' and year, not from the XML. Importing the same
                                            ' document for another assessee gives the same field
                                            ' values under a different key.
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            ' SchType separates shareholding rows ("SH") from
                                            ' asset and liability rows ("AL") in the one shared
                                            ' table. SchName records which detail element the row
                                            ' came from, and together they tell any reader which
                                            ' column layout the SchCol values follow.
                                            drScheduleSH_AL.Item("SchType") = "SH"
                                            drScheduleSH_AL.Item("SchName") = "DtlsSHEndPreviousYearUC"
                                            ' Fields are matched by name, so their order in the
                                            ' XML does not matter. A field name that appears twice
                                            ' keeps the last value, and a missing field leaves its
                                            ' column at the value a new row starts with. In this
                                            ' layout SchCol1 to SchCol10 hold name, residential
                                            ' status, share type, other-type text, PAN, allotment
                                            ' date, share count, face value, issue price and
                                            ' amount received.
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "ShareholderName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ResidentialStatus"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareType"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareTypeOthers"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AllotmentDate"
                                                        ' Dates are stored as text in day/month/year form;
                                                        ' an AllotmentDate of 2019-03-31 becomes
                                                        ' "31/03/2019". Text that IsDate rejects is dropped
                                                        ' and SchCol6 stays unset. IsDate and CDate parse
                                                        ' using the current culture, so an ambiguous text
                                                        ' such as 04/05/2019 is read in that culture's day
                                                        ' and month order.
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol6") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "NumberOfSharesHeld"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                    Case "FaceValuePerShare"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                    Case "IssuePricePerShare"
                                                        drScheduleSH_AL.Item("SchCol9") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AmountReceived"
                                                        drScheduleSH_AL.Item("SchCol10") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            ' The row is added only after the field loop, so it
                                            ' enters the table with every field that could be read
                                            ' already filled in. The same step closes every detail
                                            ' case below.
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Share-application rows reuse the ten-column shape with
                                    ' different meanings. The applicant name goes in SchCol1, the
                                    ' application date in SchCol6, shares applied in SchCol7 and
                                    ' application money received in SchCol8, while face value and
                                    ' proposed issue price move to SchCol9 and SchCol10.
                                    Case "DtlsEquityShareEndPrvYr"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "SH"
                                            drScheduleSH_AL.Item("SchName") = "DtlsEquityShareEndPrvYr"
                                            ' Worked example: an element with ApplicantName, PAN
                                            ' and NumberOfSharesApplied 500 fills SchCol1, SchCol5
                                            ' and SchCol7 with "500". Every other SchCol keeps the
                                            ' value a new row starts with.
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "ApplicantName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ResidentialStatus"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareType"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareTypeOthers"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ApplicationDate"
                                                        ' ApplicationDate uses the same date handling and
                                                        ' lands in SchCol6, the column that AllotmentDate
                                                        ' uses in the previous layout. This lets readers of
                                                        ' either SchName find the row's date in one place.
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol6") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "NumberOfSharesApplied"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ApplicationMoneyReceived"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                    Case "FaceValuePerShare"
                                                        drScheduleSH_AL.Item("SchCol9") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ProposedIssuePrice"
                                                        drScheduleSH_AL.Item("SchCol10") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Holders at any time during the year get a twelve-column
                                    ' layout with no other-type text column. PAN therefore shifts
                                    ' to SchCol4 and share count to SchCol5, so code that reads
                                    ' PAN from SchCol5 for every SH row would pick up the share
                                    ' count for these rows.
                                    Case "SHDtlsAnyTimePrevYearUC"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "SH"
                                            drScheduleSH_AL.Item("SchName") = "SHDtlsAnyTimePrevYearUC"
                                            ' Worked example: a holder element with
                                            ' ShareholderName, PAN and CeaseShareholderDate
                                            ' 2018-11-15 fills SchCol1 with the name, SchCol4 with
                                            ' the PAN and SchCol10 with "15/11/2018". The
                                            ' remaining columns stay at their initial values.
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "ShareholderName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ResidentialStatus"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareType"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "NumberOfSharesHeld"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "FaceValuePerShare"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "IssuePricePerShare"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AmountReceived"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AllotmentDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol9") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "CeaseShareholderDate"
                                                        ' This layout carries two dates, allotment in
                                                        ' SchCol9 and cessation in SchCol10, and each is
                                                        ' written only when it parses. The cessation mode
                                                        ' and the new holder's PAN follow as plain text in
                                                        ' SchCol11 and SchCol12.
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol10") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "CessationMode"
                                                        drScheduleSH_AL.Item("SchCol11") = subNode1.ChildNodes(x11).InnerText
                                                    Case "NewShareholderPAN"
                                                        drScheduleSH_AL.Item("SchCol12") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                End Select
                            Next x1
                        End If

                    ' The start-up part of the shareholding schedule has no flag case, so nothing
                    ' here writes to the grid. Its detail elements are turned into SH rows the
                    ' same way as the unlisted-company ones.
                    Case "ShrhldngStartUps" '-------------------------ShrhldngStartUps-------------------------------------'
                        If subNode.HasChildNodes = True Then
                            ' Same walk over children as the unlisted-company part; children other
                            ' than the three detail names below are skipped.
                            For x1 As Short = 0 To subNode.ChildNodes.Count - 1 Step +1
                                Select Case subNode.ChildNodes(x1).Name.Replace(strVar, "")
                                    ' Start-up holder rows have eleven columns.
                                    ' ShareholderCategory takes the place of residential status in
                                    ' SchCol2, and paid-up value and share premium are added in
                                    ' SchCol10 and SchCol11 after the issue price.
                                    Case "DtlsSHEndPreviousYearSU"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "SH"
                                            drScheduleSH_AL.Item("SchName") = "DtlsSHEndPreviousYearSU"
                                            ' Matching is by bare name, so a ResidentialStatus
                                            ' field inside a start-up holder element matches no
                                            ' case here and is dropped. Only ShareholderCategory
                                            ' fills SchCol2 for this SchName.
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "ShareholderName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareholderCategory"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareType"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareTypeOthers"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AllotmentDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol6") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "NumberOfSharesHeld"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                    Case "FaceValuePerShare"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                    Case "IssuePricePerShare"
                                                        drScheduleSH_AL.Item("SchCol9") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PaidUpValuePerShare"
                                                        drScheduleSH_AL.Item("SchCol10") = subNode1.ChildNodes(x11).InnerText
                                                    Case "SharePremium"
                                                        drScheduleSH_AL.Item("SchCol11") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Application money pending allotment for a start-up uses
                                    ' twelve columns. The application date is in SchCol6 and the
                                    ' split into money and premium is in SchCol11 and SchCol12,
                                    ' after the proposed issue price in SchCol10.
                                    Case "DtlsShareAppMoneyAlltEndPrvYr"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "SH"
                                            drScheduleSH_AL.Item("SchName") = "DtlsShareAppMoneyAlltEndPrvYr"
                                            ' Apart from ApplicantCategory in SchCol2 and the two
                                            ' extra columns at the end, the field positions match
                                            ' DtlsEquityShareEndPrvYr above. Code shared between
                                            ' the two layouts can rely on SchCol1 and SchCol3 to
                                            ' SchCol10 having the same meaning.
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "ApplicantName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ApplicantCategory"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareType"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareTypeOthers"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ApplicationDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol6") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "NumberOfSharesApplied"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ApplicationMoneyReceived"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                    Case "FaceValuePerShare"
                                                        drScheduleSH_AL.Item("SchCol9") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ProposedIssuePrice"
                                                        drScheduleSH_AL.Item("SchCol10") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareApplicationMoney"
                                                        drScheduleSH_AL.Item("SchCol11") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareApplicationPremium"
                                                        drScheduleSH_AL.Item("SchCol12") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' In the layout for start-up holders at any time during the
                                    ' year, the allotment date sits in SchCol5. That is one column
                                    ' earlier than in DtlsSHEndPreviousYearSU, because this layout
                                    ' has no other-type text column. The cessation date is in
                                    ' SchCol10, with mode and new holder PAN after it.
                                    Case "SHDtlsAnyTimePrevYearSU"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "SH"
                                            drScheduleSH_AL.Item("SchName") = "SHDtlsAnyTimePrevYearSU"
                                            ' Worked example: AllotmentDate 2017-06-01 and
                                            ' PaidUpValuePerShare 10 give SchCol5 "01/06/2017" and
                                            ' SchCol9 "10". Text values are copied as they appear
                                            ' in the XML, without any number formatting.
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "ShareholderName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareholderCategory"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShareType"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AllotmentDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol5") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "NumberOfSharesHeld"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "FaceValuePerShare"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                    Case "IssuePricePerShare"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PaidUpValuePerShare"
                                                        drScheduleSH_AL.Item("SchCol9") = subNode1.ChildNodes(x11).InnerText
                                                    Case "CeaseShareholderDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol10") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "CessationMode"
                                                        drScheduleSH_AL.Item("SchCol11") = subNode1.ChildNodes(x11).InnerText
                                                    Case "NewShareholderPAN"
                                                        drScheduleSH_AL.Item("SchCol12") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                End Select
                            Next x1
                        End If
                End Select
            Next x
        End If
        ' The asset-and-liability part runs after the whole shareholding part and reuses docNode
        ' and subNode. Its rows go into the same table after all SH rows.
        docNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr)
        ' A ScheduleAL element with no children adds no AL rows and leaves the flag cells in rows
        ' 9 and 10 unchanged.
        If docNode.HasChildNodes = True Then
            ' Same single-evaluation bound and repeated query as the shareholding loop; nodes that
            ' are not elements fall through the Select Case.
            For x As Short = 0 To (XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr).ChildNodes.Count - 1) Step +1
                subNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr).ChildNodes(x)
                Select Case subNode.Name.Replace(strVar, "")
                    ' Unlisted-company assets and liabilities: one flag and ten kinds of detail
                    ' elements, each repeating element giving one AL row.
                    Case "AsstLiabilitiesUnlistedCompany" '-------------------------AsstLiabilitiesUnlistedCompany-------------------------------------'
                        If subNode.HasChildNodes = True Then
                            For x1 As Short = 0 To subNode.ChildNodes.Count - 1 Step +1
                                Select Case subNode.ChildNodes(x1).Name.Replace(strVar, "")
                                    ' This flag writes row 9, column 1, with the same rule as
                                    ' before: only exactly "N" or "Y" change the cell.
                                    Case "ALUnlistedCompanyFlag"
                                        If subNode.ChildNodes(x1).InnerText = "N" Then
                                            sprNatureOFCompany_Sheet1.Cells(9, 1).Text = "No"
                                        ElseIf subNode.ChildNodes(x1).InnerText = "Y" Then
                                            sprNatureOFCompany_Sheet1.Cells(9, 1).Text = "Yes"
                                        End If
                                    ' Residential property rows use five columns: address, PIN
                                    ' code, acquisition date as dd/MM/yyyy, cost and purpose.
                                    Case "DtlsBldLandResHouseUC"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsBldLandResHouseUC"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "Address"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PinCode"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionDate"
                                                        ' Worked example: an AcquisitionDate of 2015-12-01
                                                        ' becomes "01/12/2015" in SchCol3. An unparseable
                                                        ' value leaves SchCol3 unset, while the address, PIN
                                                        ' code, cost and purpose are still stored.
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol3") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "AcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "Purpose"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Non-residential property uses exactly the same layout as
                                    ' residential property, so SchName is the only thing that
                                    ' tells the two apart.
                                    Case "DtlsBldLandNotResHouseUC"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsBldLandNotResHouseUC"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "Address"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PinCode"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol3") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "AcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "Purpose"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Listed equity holdings are stored as four groups of three
                                    ' across SchCol1 to SchCol12: opening count, type and cost;
                                    ' acquired count, type and cost; transferred count, type and
                                    ' sale consideration; closing count, type and cost. Every
                                    ' value is copied as given, and no balance is computed or
                                    ' compared here.
                                    Case "DtlsListedEquitySharesUC"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsListedEquitySharesUC"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "OpenBalNumberOfShares"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "OpenBalShareType"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "OpenBalAcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShrsAcqNumberOfShares"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShrsAcqShareType"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShrsAcqAcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShrsTrsNumberOfShares"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShrsTrsShareType"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShrsTrsSaleConsdr"
                                                        drScheduleSH_AL.Item("SchCol9") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ClBalNumberOfShares"
                                                        drScheduleSH_AL.Item("SchCol10") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ClBalShareType"
                                                        drScheduleSH_AL.Item("SchCol11") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ClBalAcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol12") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Unlisted equity holdings start with the company name and
                                    ' PAN, then run from opening balance to closing cost across
                                    ' thirteen columns. The purchase date in SchCol6 is the only
                                    ' date in this layout.
                                    Case "DtlsUnListedEquitySharesUC"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsUnListedEquitySharesUC"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "CompanyName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "OpenBalNumberOfShares"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "OpenBalAcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShrsAcqNumberOfShares"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "SubscriptionPurchaseDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol6") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "FaceValuePerShare"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                    Case "IssuePricePerShare"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PurchasePricePerShare"
                                                        drScheduleSH_AL.Item("SchCol9") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShrsTrsNumberOfShares"
                                                        drScheduleSH_AL.Item("SchCol10") = subNode1.ChildNodes(x11).InnerText
                                                    Case "SaleConsideration"
                                                        drScheduleSH_AL.Item("SchCol11") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ClBalNumberOfShares"
                                                        drScheduleSH_AL.Item("SchCol12") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ClBalAcquisitionCost"
                                                        ' SchCol13 is used only by this layout,
                                                        ' DtlsOtherSecuritiesUC and the table's column set,
                                                        ' so both depend on the table returned by GetTable
                                                        ' having at least that many SchCol columns.
                                                        drScheduleSH_AL.Item("SchCol13") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Other securities use the widest layout in this method,
                                    ' fourteen columns ending at SchCol14. The listed/unlisted
                                    ' flag is stored as text in SchCol3 and the purchase date in
                                    ' SchCol7.
                                    Case "DtlsOtherSecuritiesUC"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsOtherSecuritiesUC"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "SecuritiesType"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "SecuritiesTypeOthers"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ListedUnlistedFlag"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "OpenBalNumberOfSecurities"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "OpenBalAcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShrsAcqNumberOfSecurities"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "SubscriptionPurchaseDate"
                                                        ' The security count fields end in Securities rather
                                                        ' than Shares; a ShrsAcqNumberOfShares field inside
                                                        ' this element matches no case and is dropped.
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol7") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "FaceValuePerShare"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                    Case "IssuePriceSecurity"
                                                        drScheduleSH_AL.Item("SchCol9") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PurchasePricePerSecurity"
                                                        drScheduleSH_AL.Item("SchCol10") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ShrsTrsNumberOfSecurities"
                                                        drScheduleSH_AL.Item("SchCol11") = subNode1.ChildNodes(x11).InnerText
                                                    Case "SaleConsideration"
                                                        drScheduleSH_AL.Item("SchCol12") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ClBalNumberOfSecurities"
                                                        drScheduleSH_AL.Item("SchCol13") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ClBalAcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol14") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Capital contributed to other entities takes seven columns:
                                    ' entity name and PAN, opening balance, amount contributed,
                                    ' amount withdrawn, share of profit, loss or dividend, and
                                    ' closing balance.
                                    Case "DtlsCapitalContributionOthEntityUC"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsCapitalContributionOthEntityUC"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "EntityName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "OpeningBalance"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AmtContributedDrgTheYr"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AmtWithdrawnDrgTheYr"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AmtprofitLossDividend"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ClosingBalance"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Loans and advances given use eight columns, with the
                                    ' interest rate last in SchCol8. DtlsLiabilitiesUC below uses
                                    ' exactly the same field-to-column layout.
                                    Case "DtlsLoansAdvancesUC"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsLoansAdvancesUC"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "PersonName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "OpeningBalance"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AmountReceived"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AmountPaid"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "InterestCredited"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ClosingBalance"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                    Case "InterestRate"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Vehicle rows hold particulars, other-particulars text,
                                    ' registration number, cost, acquisition date in SchCol5 and
                                    ' purpose in SchCol6.
                                    Case "DtlsVehiclestransportUC"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsVehiclestransportUC"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "AssetParticulars"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AssetParticularsOthers"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "RegNumVehicle"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol5") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "Purpose"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Jewellery and collections use the vehicle layout, with
                                    ' Quantity in SchCol3 where vehicles keep the registration
                                    ' number.
                                    Case "DtlsJewelleryArchCollectionsUC"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsJewelleryArchCollectionsUC"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "AssetParticulars"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AssetParticularsOthers"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "Quantity"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol5") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "Purpose"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Liabilities share the loans-and-advances layout, so SchName
                                    ' alone separates a liability row from a loan row with the
                                    ' same fields.
                                    Case "DtlsLiabilitiesUC"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsLiabilitiesUC"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "PersonName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "OpeningBalance"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AmountReceived"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AmountPaid"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "InterestCredited"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ClosingBalance"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                    Case "InterestRate"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                End Select
                            Next x1
                        End If
                    ' Start-up assets and liabilities: six of the nine detail layouts here add a
                    ' transfer flag and transfer date to the shapes used for unlisted companies.
                    Case "AsstLiabilitiesStartUps" '-------------------------AsstLiabilitiesStartUps--------------------------'
                        If subNode.HasChildNodes = True Then
                            For x1 As Short = 0 To subNode.ChildNodes.Count - 1 Step +1
                                Select Case subNode.ChildNodes(x1).Name.Replace(strVar, "")
                                    ' Sets row 10, column 1 from ALStartUpsFlag. Together with
                                    ' rows 8 and 9 set earlier, these are the only grid cells this
                                    ' method writes.
                                    Case "ALStartUpsFlag"
                                        If subNode.ChildNodes(x1).InnerText = "N" Then
                                            sprNatureOFCompany_Sheet1.Cells(10, 1).Text = "No"
                                        ElseIf subNode.ChildNodes(x1).InnerText = "Y" Then
                                            sprNatureOFCompany_Sheet1.Cells(10, 1).Text = "Yes"
                                        End If
                                    ' Start-up residential property extends the five-column
                                    ' property layout with the transfer flag in SchCol6 and the
                                    ' transfer date in SchCol7.
                                    Case "DtlsBldLandResHouseSU"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsBldLandResHouseSU"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "Address"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PinCode"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol3") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "AcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "Purpose"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "TransferFlag"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "TransferDate"
                                                        ' The transfer date follows the same rule as every
                                                        ' date here. If it does not parse, SchCol7 stays
                                                        ' unset while the flag in SchCol6 is still stored,
                                                        ' so a row can show a transfer flag with no date.
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol7") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Non-residential start-up property has the same seven-column
                                    ' layout as the residential one above.
                                    Case "DtlsBldLandNotResHouseSU"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsBldLandNotResHouseSU"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "Address"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PinCode"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol3") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "AcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "Purpose"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "TransferFlag"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "TransferDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol7") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Start-up loans use a nine-column layout that differs from
                                    ' the unlisted-company one. It holds two dates, the loan date
                                    ' in SchCol3 and the repayment date in SchCol7, with the
                                    ' closing balance in SchCol8 and the rate in SchCol9.
                                    Case "DtlsLoansAdvancesSU"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsLoansAdvancesSU"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "PersonName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "LoansAdvancesDate"
                                                        ' Worked example: LoansAdvancesDate 2018-04-10 and
                                                        ' RepaymentDate 2019-01-05 give SchCol3 "10/04/2018"
                                                        ' and SchCol7 "05/01/2019". Each date is checked on
                                                        ' its own, so one bad date does not stop the other.
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol3") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "AmtLoansAdvances"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "Amount"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "LoansAdvancesFlag"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "RepaymentDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol7") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "ClosingBalance"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                    Case "InterestRate"
                                                        drScheduleSH_AL.Item("SchCol9") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Start-up capital contributions put a contribution date in
                                    ' SchCol3 where the unlisted-company layout has the opening
                                    ' balance. The amounts then fill SchCol4 to SchCol7.
                                    Case "DtlsCapitalContributionSU"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsCapitalContributionSU"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "EntityName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "CapitalContributionDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol3") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "AmtContribution"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AmtWithdrawn"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AmtprofitLossDividend"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ClosingBalance"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Shares and securities acquired by a start-up use ten
                                    ' columns. The acquisition date is in SchCol7, the transfer
                                    ' flag and date in SchCol8 and SchCol9, and the closing
                                    ' balance comes last.
                                    Case "DtlsAcqustSharesSecuritiesSU"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsAcqustSharesSecuritiesSU"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "EntityCompanyName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "SharesSecuritiesType"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "SharesSecuritiesTypeOthers"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "NumSharesSecuritiesAcq"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol7") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "TransferFlag"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                    Case "TransferDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol9") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "ClosingBalance"
                                                        drScheduleSH_AL.Item("SchCol10") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Start-up vehicles extend the six-column vehicle layout with
                                    ' the transfer flag and date in SchCol7 and SchCol8.
                                    Case "DtlsVehiclestransportSU"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsVehiclestransportSU"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "AssetParticulars"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AssetParticularsOthers"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "RegNumVehicle"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol5") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "Purpose"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "TransferFlag"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                    Case "TransferDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol8") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Start-up jewellery has no other-particulars column, so
                                    ' Quantity moves up to SchCol2 and the acquisition date to
                                    ' SchCol4. Both are one column earlier than in
                                    ' DtlsJewelleryArchCollectionsUC.
                                    Case "DtlsJewelleryAcquiredSU"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsJewelleryAcquiredSU"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "AssetParticulars"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "Quantity"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol4") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "Purpose"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "TransferFlag"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "TransferDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol7") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "ClosingBalance"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Archaeological collections keep the other-particulars
                                    ' column, so their positions sit one column later than
                                    ' start-up jewellery: acquisition date in SchCol5, transfer
                                    ' date in SchCol8 and closing balance in SchCol9.
                                    Case "DtlsArchaeologicalCollctSU"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsArchaeologicalCollctSU"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "AssetParticulars"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AssetParticularsOthers"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "Quantity"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionCost"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AcquisitionDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol5") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "Purpose"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "TransferFlag"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                    Case "TransferDate"
                                                        If IsDate(subNode1.ChildNodes(x11).InnerText) = True Then drScheduleSH_AL.Item("SchCol8") = CDate(subNode1.ChildNodes(x11).InnerText).ToString("dd/MM/yyyy")
                                                    Case "ClosingBalance"
                                                        drScheduleSH_AL.Item("SchCol9") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                    ' Start-up liabilities keep the eight-column liability layout
                                    ' used for unlisted companies, unchanged.
                                    Case "DtlsLiabilitiesSU"
                                        subNode1 = subNode.ChildNodes(x1)
                                        If subNode1.HasChildNodes = True Then
                                            Dim drScheduleSH_AL As DataRow = Nothing
                                            drScheduleSH_AL = dtScheduleSH_AL.NewRow
                                            drScheduleSH_AL.Item("AssesseeNo") = intAssesseeNo
                                            drScheduleSH_AL.Item("AY") = strAY
                                            drScheduleSH_AL.Item("SchType") = "AL"
                                            drScheduleSH_AL.Item("SchName") = "DtlsLiabilitiesSU"
                                            For x11 As Short = 0 To subNode1.ChildNodes.Count - 1 Step +1
                                                Select Case subNode1.ChildNodes(x11).Name.Replace(strVar, "")
                                                    Case "PersonName"
                                                        drScheduleSH_AL.Item("SchCol1") = subNode1.ChildNodes(x11).InnerText
                                                    Case "PAN"
                                                        drScheduleSH_AL.Item("SchCol2") = subNode1.ChildNodes(x11).InnerText
                                                    Case "OpeningBalance"
                                                        drScheduleSH_AL.Item("SchCol3") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AmountReceived"
                                                        drScheduleSH_AL.Item("SchCol4") = subNode1.ChildNodes(x11).InnerText
                                                    Case "AmountPaid"
                                                        drScheduleSH_AL.Item("SchCol5") = subNode1.ChildNodes(x11).InnerText
                                                    Case "InterestCredited"
                                                        drScheduleSH_AL.Item("SchCol6") = subNode1.ChildNodes(x11).InnerText
                                                    Case "ClosingBalance"
                                                        drScheduleSH_AL.Item("SchCol7") = subNode1.ChildNodes(x11).InnerText
                                                    Case "InterestRate"
                                                        drScheduleSH_AL.Item("SchCol8") = subNode1.ChildNodes(x11).InnerText
                                                End Select
                                            Next x11
                                            ' This is the last row the method adds. On return,
                                            ' dtScheduleSH_AL holds any rows from the -1 lookup,
                                            ' then the SH rows, then the AL rows, each group in
                                            ' document order.
                                            dtScheduleSH_AL.Rows.Add(drScheduleSH_AL)
                                        End If
                                End Select
                            Next x1
                        End If
                End Select
            Next x
        End If
    End Sub
End Class
