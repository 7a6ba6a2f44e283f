' Loads the business-and-profession schedule of an ITR-3 return from an XML document into the
' form's grids. The one method finds the schedule's root element, walks its sections and their
' nested elements, and matches each element name, after removing the prefix, to a fixed cell.
' Matched inner text is written as a string to column 5 of sprSchBP_Sheet1, or to set-off cells of
' sprBPSetOff_Sheet1. One nested element adds a row to the dtBP_Exempt table instead, using the
' form's intAssesseeNo and strAY. When all sections are read, the sheet's change handler runs once
' so the rest of the form can react to the loaded values.
Imports System.Xml
Imports ElvaTec

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc and nsmgr are passed ByRef but never reassigned here, so the caller's references stay
    ''' as they were. strVar works as an element-name prefix: it is put in front of RootNodeName for
    ''' the XPath lookup and removed from every element name before matching. The method returns
    ''' nothing; its result is the filled cells, the text box and any added exempt rows.
    ''' </summary>
    Private Sub ImportITR3ScheduleBP(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' Any failing statement, such as a cell write or a DataRow column that the table lacks, is
        ' skipped and execution goes on with the next statement, so one bad value never stops the
        ' import. The cost is that nothing is reported: a value that failed to load just leaves
        ' its cell as it was.
        On Error Resume Next

        ' Every schedule value goes into this one column; the row number alone picks the line
        ' item. The set-off grid further down does not use this variable and names its columns
        ' directly.
        Dim intCol As Integer = 5

        ' The "//" axis finds the first element with this qualified name anywhere in the document,
        ' at any depth, and nsmgr must map the prefix inside strVar or the query fails. For
        ' example, a strVar of "p:" and a root name of "Sch" give the query "//p:Sch".
        Dim xmlNodeReader As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no root element the method leaves at once, before the final call to
        ' sprSchBP_Change, so the grids, the text box and the exempt table stay exactly as they
        ' were.
        If xmlNodeReader Is Nothing Then Exit Sub
        If xmlNodeReader.HasChildNodes = True Then
            Dim xmlSection As XmlNode
            ' Only direct children of the root are visited at this level; each one is a section
            ' whose own children are matched in the nested loops below.
            For i As Integer = 0 To xmlNodeReader.ChildNodes.Count - 1
                xmlSection = xmlNodeReader.ChildNodes(i)
                ' Nodes that are not elements, such as comments or kept whitespace, have names
                ' like "#comment" or "#text". They pass this test but match no Case, so they are
                ' ignored.
                If xmlSection IsNot Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one. For example, with strVar "p:" the name "p:SpecBusinessInc" becomes
                    ' "SpecBusinessInc". An element written without the prefix is left unchanged
                    ' and still matches. Section names that match no Case are skipped without
                    ' error.
                    Select Case xmlSection.Name.Replace(strVar, "")
                        ' This section fills rows 1 to 99 of the grid. The row each element goes
                        ' to is set by its name alone, so the order of elements in the XML does
                        ' not matter. If an element name occurs twice, the later value overwrites
                        ' the earlier one.
                        Case "BusinessIncOthThanSpec"
                            If xmlSection.HasChildNodes Then
                                For j As Integer = 0 To xmlSection.ChildNodes.Count - 1
                                    If xmlSection.ChildNodes(j) IsNot Nothing Then
                                        Select Case xmlSection.ChildNodes(j).Name.Replace(strVar, "")
                                            ' Single-value elements copy their whole InnerText.
                                            ' For an element with children, that is all the
                                            ' descendant text joined together, so these Cases are
                                            ' only meaningful for leaf elements.
                                            Case "ProfBfrTaxPL"
                                                sprSchBP_Sheet1.Cells(1, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "NetPLFromSpecBus"
                                                sprSchBP_Sheet1.Cells(2, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "NetPLFromSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(3, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            ' The parent element decides the rows. The same six
                                            ' child names also appear under ExpDebToPLOthHeadDtls,
                                            ' where they go to rows 30 to 35. Here they go to rows
                                            ' 4 to 9. Moving a Case between the two blocks would
                                            ' send values to the wrong line items.
                                            Case "IncRecCredPLOthHeadDtls"
                                                If xmlSection.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To xmlSection.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case xmlSection.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "Salary"
                                                                sprSchBP_Sheet1.Cells(4, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(5, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(6, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(7, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Us115BBF"
                                                                sprSchBP_Sheet1.Cells(8, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Us115BBG"
                                                                sprSchBP_Sheet1.Cells(9, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Row 17 lies between the rows filled by the
                                            ' ProfitLossInclRefrdSec children (10 to 16) and the
                                            ' ProfitFrmActCvrd children (18 to 22). The row
                                            ' numbers follow the grid layout, not the order of the
                                            ' Cases.
                                            Case "PLUs44sChapXIIG"
                                                sprSchBP_Sheet1.Cells(17, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            ' Each child of this group writes one row from 10 to
                                            ' 16. A child that is missing leaves its row
                                            ' untouched, not cleared.
                                            Case "ProfitLossInclRefrdSec"
                                                If xmlSection.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To xmlSection.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case xmlSection.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "ProfitLossUs44AD"
                                                                sprSchBP_Sheet1.Cells(10, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "ProfitLossUs44ADA"
                                                                sprSchBP_Sheet1.Cells(11, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "ProfitLossUs44AE"
                                                                sprSchBP_Sheet1.Cells(12, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "ProfitLossUs44B"
                                                                sprSchBP_Sheet1.Cells(13, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "ProfitLossUs44BB"
                                                                sprSchBP_Sheet1.Cells(14, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "ProfitLossUs44BBA"
                                                                sprSchBP_Sheet1.Cells(15, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "ProfitLossUs44DA"
                                                                sprSchBP_Sheet1.Cells(16, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' The total goes to row 23, just below its five parts
                                            ' in rows 18 to 22, which are filled from the
                                            ' ProfitFrmActCvrd element that follows.
                                            Case "TotalProfitFrmActCvrd"
                                                sprSchBP_Sheet1.Cells(23, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "ProfitFrmActCvrd"
                                                If xmlSection.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To xmlSection.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case xmlSection.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "ProfitFrmActCvrdUndrRule7"
                                                                sprSchBP_Sheet1.Cells(18, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "ProfitFrmActCvrdUndrRule7A"
                                                                sprSchBP_Sheet1.Cells(19, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "ProfitFrmActCvrdUndrRule7B1"
                                                                sprSchBP_Sheet1.Cells(20, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "ProfitFrmActCvrdUndrRule7B1A"
                                                                sprSchBP_Sheet1.Cells(21, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "ProfitFrmActCvrdUndrRule8"
                                                                sprSchBP_Sheet1.Cells(22, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Children of this element fill rows 25 to 28. Among
                                            ' them, OtherExmptIncDtls is the one entry that adds
                                            ' table rows instead of setting a cell.
                                            Case "IncCredPL"

                                                Dim incNo As Integer = 0
                                                If xmlSection.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To xmlSection.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case xmlSection.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "FirmShareInc"
                                                                sprSchBP_Sheet1.Cells(25, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "AOPBOISharInc"
                                                                sprSchBP_Sheet1.Cells(26, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            ' Each OtherExmptIncDtls element that has children
                                                            ' produces one new dtBP_Exempt row. Several such
                                                            ' elements therefore give several rows, and nothing
                                                            ' in this method removes rows added earlier, so each
                                                            ' run of the import appends again.
                                                            Case "OtherExmptIncDtls"
                                                                If xmlSection.ChildNodes(j).ChildNodes(k).HasChildNodes Then
                                                                    ' NewRow only creates a row that follows the table's
                                                                    ' columns. The row belongs to the table's data only
                                                                    ' after Rows.Add below. A column that no child sets
                                                                    ' keeps the default for that column.
                                                                    Dim drBPExp As DataRow = dtBP_Exempt.NewRow

                                                                    ' The assessee number and assessment year come from
                                                                    ' form fields, not from the XML, so they must
                                                                    ' already hold the current return's values when this
                                                                    ' runs.
                                                                    drBPExp("AssesseeNo") = intAssesseeNo
                                                                    drBPExp("AY") = strAY
                                                                    ' The description is whatever object is stored in
                                                                    ' the Tag of cell (27, 3). That row is also the one
                                                                    ' that receives OthExempInc below. The Tag is copied
                                                                    ' as it is, without conversion.
                                                                    drBPExp("Description") = sprSchBP_Sheet1.Cells(27, 3).Tag

                                                                    With xmlSection.ChildNodes(j).ChildNodes(k)

                                                                        ' A name child fills Col1 and an amount child fills
                                                                        ' Col2, both as raw text. Other child names are
                                                                        ' ignored, and if a name or amount appears twice,
                                                                        ' the last one wins.
                                                                        For jc1 As Integer = 0 To .ChildNodes.Count - 1
                                                                            Select Case .ChildNodes(jc1).Name.Replace(strVar, "")
                                                                                Case "OperatingRevenueName"
                                                                                    drBPExp("Col1") = .ChildNodes(jc1).InnerText
                                                                                Case "OperatingRevenueAmt"
                                                                                    drBPExp("Col2") = .ChildNodes(jc1).InnerText
                                                                            End Select
                                                                        Next
                                                                        ' The type marker is set after the child loop and
                                                                        ' the row is then added. Even an entry with neither
                                                                        ' a name nor an amount is added, with only these
                                                                        ' fixed columns filled.
                                                                        drBPExp("ITRType") = "ITR-3"
                                                                        dtBP_Exempt.Rows.Add(drBPExp)
                                                                    End With
                                                                End If
                                                            ' These two children fill rows 27 and 28 of the
                                                            ' grid. They are separate from the table rows built
                                                            ' above.
                                                            Case "OthExempInc"
                                                                sprSchBP_Sheet1.Cells(27, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "TotExempIncPL"
                                                                sprSchBP_Sheet1.Cells(28, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalancePLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(29, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            ' Rows 30 to 35 repeat the six income heads of rows 4
                                            ' to 9, matched by the same child names but under this
                                            ' parent.
                                            Case "ExpDebToPLOthHeadDtls"
                                                If xmlSection.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To xmlSection.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case xmlSection.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "Salary"
                                                                sprSchBP_Sheet1.Cells(30, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(31, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(32, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(33, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Us115BBF"
                                                                sprSchBP_Sheet1.Cells(34, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Us115BBG"
                                                                sprSchBP_Sheet1.Cells(35, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "ExpDebToPLExemptInc"
                                                sprSchBP_Sheet1.Cells(36, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "ExpDebToPLExemptIncDisAllwUs14A"
                                                sprSchBP_Sheet1.Cells(37, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "TotExpDebPL"
                                                sprSchBP_Sheet1.Cells(38, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AdjustedPLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(39, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            ' Row 40 takes the single value. The children of
                                            ' DepreciationAllowITAct32 then fill rows 42 to 44.
                                            ' Row 41 is not written by this method.
                                            Case "DepreciationDebPLCosAct"
                                                sprSchBP_Sheet1.Cells(40, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "DepreciationAllowITAct32"
                                                If xmlSection.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To xmlSection.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case xmlSection.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "DepreciationAllowUs32_1_ii"
                                                                sprSchBP_Sheet1.Cells(42, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "DepreciationAllowUs32_1_i"
                                                                sprSchBP_Sheet1.Cells(43, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "TotDeprAllowITAct"
                                                                sprSchBP_Sheet1.Cells(44, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 45 to 52 follow in the same order as these
                                            ' Cases, one element per row.
                                            Case "AdjustPLAfterDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(45, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AmtDebPLDisallowUs36"
                                                sprSchBP_Sheet1.Cells(46, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AmtDebPLDisallowUs37"
                                                sprSchBP_Sheet1.Cells(47, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AmtDebPLDisallowUs40"
                                                sprSchBP_Sheet1.Cells(48, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AmtDebPLDisallowUs40A"
                                                sprSchBP_Sheet1.Cells(49, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AmtDebPLDisallowUs43B"
                                                sprSchBP_Sheet1.Cells(50, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "InterestDisAllowUs23SMEAct"
                                                sprSchBP_Sheet1.Cells(51, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemIncUs41"
                                                sprSchBP_Sheet1.Cells(52, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            ' This combined element goes to row 62, after the nine
                                            ' separate items that fill rows 53 to 61. Row 62 does
                                            ' not follow the order of the Cases.
                                            Case "DeemIncUs3380HHD80IA"
                                                sprSchBP_Sheet1.Cells(62, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            ' Rows 53 to 61 are set through the cell's Value
                                            ' rather than its Text, as most other rows are. Both
                                            ' are given the same inner-text string. Any edit here
                                            ' should keep the property that those rows are set up
                                            ' for.
                                            Case "DeemIncUs32AD"
                                                sprSchBP_Sheet1.Cells(53, intCol).Value = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemIncUs33AB"
                                                sprSchBP_Sheet1.Cells(54, intCol).Value = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemIncUs33ABA"
                                                sprSchBP_Sheet1.Cells(55, intCol).Value = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemIncUs35ABA"
                                                sprSchBP_Sheet1.Cells(56, intCol).Value = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemIncUs35ABB"
                                                sprSchBP_Sheet1.Cells(57, intCol).Value = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemIncUs40A3A"
                                                sprSchBP_Sheet1.Cells(58, intCol).Value = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemIncUs72A"
                                                sprSchBP_Sheet1.Cells(59, intCol).Value = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemIncUs80HHD"
                                                sprSchBP_Sheet1.Cells(60, intCol).Value = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemIncUs80IA"
                                                sprSchBP_Sheet1.Cells(61, intCol).Value = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemIncUs43CA"
                                                sprSchBP_Sheet1.Cells(63, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            ' Row 64 takes this element. Its neighbour
                                            ' AnyOthIncNotInclInExpDisallowPL goes to row 70,
                                            ' below the five sub-items in rows 65 to 69. The rows
                                            ' follow the grid, not the XML.
                                            Case "OthItemDisallowUs28To44DA"
                                                sprSchBP_Sheet1.Cells(64, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AnyOthIncNotInclInExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(70, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AnyOthIncNotInclInSalary"
                                                sprSchBP_Sheet1.Cells(65, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AnyOthIncNotInclInBonus"
                                                sprSchBP_Sheet1.Cells(66, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AnyOthIncNotInclInCommission"
                                                sprSchBP_Sheet1.Cells(67, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AnyOthIncNotInclInInterest"
                                                sprSchBP_Sheet1.Cells(68, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AnyOthIncNotInclInOthers"
                                                sprSchBP_Sheet1.Cells(69, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            ' Rows 71 to 81 are filled one element per row, in the
                                            ' order of these Cases.
                                            Case "IncProfDecLossAccICDSAdj"
                                                sprSchBP_Sheet1.Cells(71, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "TotAfterAddToPLDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(72, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "DeductUs32_1_iii"
                                                sprSchBP_Sheet1.Cells(73, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "DeductUs32_AD"
                                                sprSchBP_Sheet1.Cells(74, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "DebPLUs35ExcessAmt"
                                                sprSchBP_Sheet1.Cells(75, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AmtDisallUs40NowAllow"
                                                sprSchBP_Sheet1.Cells(76, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AmtDisallUs43BNowAllow"
                                                sprSchBP_Sheet1.Cells(77, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AnyOthAmtAllDeduct"
                                                sprSchBP_Sheet1.Cells(78, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "DecProfIncLossAccICDSAdj"
                                                sprSchBP_Sheet1.Cells(79, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "TotDeductionAmts"
                                                sprSchBP_Sheet1.Cells(80, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "PLAftAdjDedBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(81, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            ' The children of DeemedProfitBusUs fill rows 83 to
                                            ' 90, and their total is in row 90. Row 82 is not
                                            ' written by this method.
                                            Case "DeemedProfitBusUs"
                                                If xmlSection.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To xmlSection.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case xmlSection.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "Section44AD"
                                                                sprSchBP_Sheet1.Cells(83, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Section44ADA"
                                                                sprSchBP_Sheet1.Cells(84, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Section44AE"
                                                                sprSchBP_Sheet1.Cells(85, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Section44B"
                                                                sprSchBP_Sheet1.Cells(86, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Section44BB"
                                                                sprSchBP_Sheet1.Cells(87, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Section44BBA"
                                                                sprSchBP_Sheet1.Cells(88, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Section44DA"
                                                                sprSchBP_Sheet1.Cells(89, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "TotDeemedProfitBusUs"
                                                                sprSchBP_Sheet1.Cells(90, intCol).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Row 91 takes the net figure and row 98 takes the
                                            ' 7A/7B/7C figure. The rule-wise items in between fill
                                            ' rows 92 to 97, and row 99 follows.
                                            Case "NetPLAftAdjBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(91, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "NetPLBusOthThanSpec7A7B7C"
                                                sprSchBP_Sheet1.Cells(98, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "ChrgblIncUndrRule7"
                                                sprSchBP_Sheet1.Cells(92, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemedChrgblIncUndrRule7A"
                                                sprSchBP_Sheet1.Cells(93, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemedChrgblIncUndrRule7B1"
                                                sprSchBP_Sheet1.Cells(94, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemedChrgblIncUndrRule7B1A"
                                                sprSchBP_Sheet1.Cells(95, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "DeemedChrgblIncUndrRule8"
                                                sprSchBP_Sheet1.Cells(96, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "IncomeOtherThanRule"
                                                sprSchBP_Sheet1.Cells(97, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "BalIncDeemedFrmAgri"
                                                sprSchBP_Sheet1.Cells(99, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' This section fills rows 101 to 104. Row 100 is not written here.
                        Case "SpecBusinessInc"
                            If xmlSection.HasChildNodes Then
                                For j As Integer = 0 To xmlSection.ChildNodes.Count - 1
                                    If xmlSection.ChildNodes(j) IsNot Nothing Then
                                        Select Case xmlSection.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecBus"
                                                sprSchBP_Sheet1.Cells(101, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AdditionUs28to44DA"
                                                sprSchBP_Sheet1.Cells(102, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "DeductUs28to44DA"
                                                sprSchBP_Sheet1.Cells(103, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AdjustedPLFrmSpecuBus"
                                                sprSchBP_Sheet1.Cells(104, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' This section fills rows 106 to 111 and also row 113. Row 112 is filled
                        ' separately from IncChrgUnHdProftGain.
                        Case "SpecifiedBusinessInc"
                            If xmlSection.HasChildNodes Then
                                For j As Integer = 0 To xmlSection.ChildNodes.Count - 1
                                    If xmlSection.ChildNodes(j) IsNot Nothing Then
                                        Select Case xmlSection.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(106, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "AddSec28to44DA"
                                                sprSchBP_Sheet1.Cells(107, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "DedSec28to44DAOTDedSec35AD"
                                                sprSchBP_Sheet1.Cells(108, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "ProfitLossSpecifiedBusiness"
                                                sprSchBP_Sheet1.Cells(109, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "DeductionUs35AD"
                                                sprSchBP_Sheet1.Cells(110, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "PLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(111, intCol).Text = xmlSection.ChildNodes(j).InnerText
                                            ' There is no HasChildNodes check here, but an element
                                            ' with no children makes the loop run zero times, so
                                            ' row 113 is written only when a child named
                                            ' DedUs35ADSubSec5 is present.
                                            Case "DedUs35ADSubSec5Dtls"
                                                Dim xmlnode1 As XmlNode = xmlSection.ChildNodes(j)
                                                For k As Integer = 0 To xmlnode1.ChildNodes.Count - 1
                                                    Select Case xmlnode1.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "DedUs35ADSubSec5"
                                                            sprSchBP_Sheet1.Cells(113, intCol).Value = xmlSection.ChildNodes(j).InnerText
                                                    End Select
                                                Next
                                        End Select
                                    End If
                                Next
                            End If
                        ' This element sits directly under the root. Its text fills both grid row
                        ' 112 and txtNetTotalFromBP, so the text box shows the schedule's final
                        ' figure without reading the grid.
                        Case "IncChrgUnHdProftGain"
                            sprSchBP_Sheet1.Cells(112, intCol).Text = xmlSection.InnerText
                            txtNetTotalFromBP.Text = xmlSection.InnerText
                        ' The set-off block writes to a second grid with fixed cells. Row 3 holds
                        ' the loss set off. Rows 4 and 5 hold the speculative and specified
                        ' incomes, with column 2 for current-year income, column 3 for the set-off
                        ' and column 4 for the amount after set-off. Rows 6 and 7 hold the totals.
                        Case "BusSetoffCurrYr"
                            If xmlSection.HasChildNodes Then
                                For j As Integer = 0 To xmlSection.ChildNodes.Count - 1
                                    If xmlSection.ChildNodes(j) IsNot Nothing Then
                                        Select Case xmlSection.ChildNodes(j).Name.Replace(strVar, "")
                                            ' Only column 3 of row 3 is filled. That row has no
                                            ' income or after-set-off value in this structure.
                                            Case "LossSetOffOnBusLoss"
                                                sprBPSetOff_Sheet1.Cells(3, 3).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "SpeculativeInc"
                                                If xmlSection.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To xmlSection.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case xmlSection.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(4, 2).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(4, 3).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(4, 4).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' This block mirrors the SpeculativeInc block above
                                            ' with the same three child names, but writes to row 5
                                            ' instead of row 4.
                                            Case "SpecifiedInc"
                                                If xmlSection.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To xmlSection.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case xmlSection.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(5, 2).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(5, 3).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(5, 4).Text = xmlSection.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' The total set off and the remaining loss both go to
                                            ' column 3, in rows 6 and 7 just below the two income
                                            ' rows.
                                            Case "TotLossSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(6, 3).Text = xmlSection.ChildNodes(j).InnerText
                                            Case "LossRemainSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(7, 3).Text = xmlSection.ChildNodes(j).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select

                End If
            Next
        End If

        ' The grid's change handler is called directly, with Nothing for both the sender and the
        ' event arguments, so it must not depend on either. It runs once here, after every cell is
        ' loaded, and is reached whenever the root element was found, even if the root had no
        ' children.
        sprSchBP_Change(Nothing, Nothing)
    End Sub

End Class
