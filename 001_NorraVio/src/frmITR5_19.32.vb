' Reads the long-term capital gain part of an ITR-5 XML return into the form's Spread grids, text
' boxes and detail DataTables. It finds the root element with one XPath query, walks its direct
' children, and picks a branch by each child's name after the prefix in strVar is stripped. Single
' values go to fixed row and column cells of sprLTCGLand_Sheet1 and sprLTCG_Sheet1, and the totals
' go to three text boxes. Repeated entries such as exemption details, buyer lists and unutilized
' gains are appended as rows to the form's DataTables, and the DTAA entries become rows of
' sprDeduct9_Sheet1. Each appended row takes its assessee number and year from the form fields
' intAssesseeNo and strAY, and its Description from a grid cell's Tag, so those must be set before
' the call. Nothing is cleared first, so a second import adds more rows to the tables and
' overwrites only the cells it reaches.
Imports System.Xml
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR5_19
    Inherits Form

    ''' <summary>
    ''' Fills the long-term capital gain grids from the first element whose name is strVar followed
    ''' by RootNodeName. strVar is the prefix text carried by every element name, and each Select
    ''' Case strips it with Replace so the cases can match bare names: with a prefix of "p:",
    ''' "p:BalanceCG" becomes "BalanceCG". nsmgr must resolve that prefix for the XPath query to
    ''' match anything. An element whose stripped name fits no Case is skipped without effect, and
    ''' so are all of its descendants.
    ''' </summary>
    Private Sub ImportLongTermCapGain23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With On Error Resume Next, any statement that throws is skipped and processing goes on
        ' with the next one. A missing DataTable column or a bad cell index therefore loses only
        ' that one assignment, and the method never raises an error to its caller. An import that
        ' fails partway leaves the cells it already wrote, and any cells it did not reach keep
        ' their earlier contents.
        On Error Resume Next
        ' Column 4 is the only column that the single-value LTCG blocks write. COl and Col1 are
        ' never changed below, so a block that appears twice writes into the same column and the
        ' later values replace the earlier ones. Col2 also starts at 4 but moves on once per
        ' NRIOnSec112and115Dtls entry.
        Dim COl As Integer = 4
        Dim Col1 As Integer = 4
        Dim Col2 As Integer = 4
        Dim i As Short = 0
        ' j is the next free row of sprDeduct9_Sheet1. It starts at 0, goes up by one for each
        ' NRICgDTAA entry, and is shared by every NRICgDTAA element read in this call, so two such
        ' elements with two entries each fill rows 0 to 3.
        Dim j As Short = 0
        Dim XmlNode As XmlNode
        Dim XmlNodeChild As XmlNode
        ' XmlNodeTemp is reused as the current child node in every section loop below, so it holds
        ' no value from one section into the next that the code relies on.
        Dim XmlNodeTemp As XmlNode
        ' The leading // makes XPath search the whole document at any depth. SelectSingleNode
        ' returns only the first match in document order, so a second root element with the same
        ' name is never read.
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' If the root element is absent, the method ends before touching anything, and the grids,
        ' text boxes and tables keep whatever they held.
        If XmlNode Is Nothing Then Exit Sub
        If XmlNode.HasChildNodes Then
            ' Each direct child is one section of the schedule, visited in document order. When
            ' the same section name appears twice, the cells written by the later one are the ones
            ' left.
            For J0 As Integer = 0 To XmlNode.ChildNodes.Count - 1
                XmlNodeChild = XmlNode.ChildNodes(J0)
                If Not XmlNodeChild Is Nothing Then
                    Select Case XmlNodeChild.Name.Replace(strVar, "")
                        ' Land and building sales can repeat. Each child of SaleofLandBuild is one
                        ' property and gets its own column in sprLTCGLand_Sheet1 at J1 + 4. With
                        ' J1 = 0 the first property goes to column 4, the second to column 5, and
                        ' so on, so the column layout depends only on the order of the children.
                        Case "SaleofLandBuild"
                            If XmlNodeChild.HasChildNodes Then
                                For J1 = 0 To XmlNodeChild.ChildNodes.Count - 1
                                    If Not XmlNodeChild.ChildNodes(J1) Is Nothing Then
                                        ' Reads the fields of one property. Each known field name
                                        ' maps to a fixed row, so the order of the fields inside
                                        ' the property element does not matter, and unknown names
                                        ' are ignored.
                                        For J2 As Short = 0 To CShort(XmlNodeChild.ChildNodes(J1).ChildNodes.Count - 1)
                                            Select Case XmlNodeChild.ChildNodes(J1).ChildNodes(J2).Name.Replace(strVar, "")
                                                Case "FullConsideration"
                                                    ' Rows 2 to 4 take the consideration figures and
                                                    ' rows 6 to 10 the deduction figures and the
                                                    ' balance. The text is copied as is, not passed
                                                    ' through Val, so the grid shows exactly the string
                                                    ' held in the XML.
                                                    sprLTCGLand_Sheet1.Cells(2, J1 + 4).Text = XmlNodeChild.ChildNodes(J1).ChildNodes(J2).InnerText
                                                Case "PropertyValuation"
                                                    sprLTCGLand_Sheet1.Cells(3, J1 + 4).Text = XmlNodeChild.ChildNodes(J1).ChildNodes(J2).InnerText
                                                Case "FullConsideration50C"
                                                    sprLTCGLand_Sheet1.Cells(4, J1 + 4).Text = XmlNodeChild.ChildNodes(J1).ChildNodes(J2).InnerText
                                                Case "AquisitCost"
                                                    sprLTCGLand_Sheet1.Cells(6, J1 + 4).Text = XmlNodeChild.ChildNodes(J1).ChildNodes(J2).InnerText
                                                Case "ImproveCost"
                                                    sprLTCGLand_Sheet1.Cells(7, J1 + 4).Text = XmlNodeChild.ChildNodes(J1).ChildNodes(J2).InnerText
                                                Case "ExpOnTrans"
                                                    sprLTCGLand_Sheet1.Cells(8, J1 + 4).Text = XmlNodeChild.ChildNodes(J1).ChildNodes(J2).InnerText
                                                Case "TotalDedn"
                                                    sprLTCGLand_Sheet1.Cells(9, J1 + 4).Text = XmlNodeChild.ChildNodes(J1).ChildNodes(J2).InnerText
                                                Case "Balance"
                                                    sprLTCGLand_Sheet1.Cells(10, J1 + 4).Text = XmlNodeChild.ChildNodes(J1).ChildNodes(J2).InnerText
                                                Case "ExemptionOrDednUs54"
                                                    ' ExemptionOrDednUs54 holds any number of detail
                                                    ' entries plus one grand total. Each detail entry
                                                    ' becomes a DataRow, and the total drives the button
                                                    ' in row 11 of this property's column.
                                                    Dim XmlNodeTemp1 = XmlNodeChild.ChildNodes(J1).ChildNodes(J2)
                                                    For J3 As Short = 0 To XmlNodeTemp1.ChildNodes.Count - 1
                                                        Select Case XmlNodeTemp1.ChildNodes(J3).Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' One DataRow per detail entry is appended to
                                                                ' dtLTCG_LandDed. The table is not cleared here, so
                                                                ' a second import adds to the rows already present.
                                                                Dim dtRowLand As DataRow = dtLTCG_LandDed.NewRow
                                                                dtRowLand("AssesseeNo") = intAssesseeNo
                                                                dtRowLand("AY") = strAY
                                                                ' Description is copied from the Tag of row 11 in
                                                                ' this property's column. A row gets a Description
                                                                ' only if that Tag was set on the grid before the
                                                                ' import ran.
                                                                dtRowLand("Description") = sprLTCGLand_Sheet1.Cells(11, J1 + 4).Tag
                                                                Dim XYZ = XmlNodeTemp1.ChildNodes(J3)
                                                                ' Col1 stores the 1-based property number, so the
                                                                ' detail rows can be tied back to their grid column.
                                                                ' J1 = 0, the first property in column 4, gives Col1
                                                                ' = 1, and J1 = 1, in column 5, gives Col1 = 2.
                                                                dtRowLand("Col1") = J1 + 1
                                                                For K As Integer = 0 To XYZ.ChildNodes.Count - 1
                                                                    ' The section code and the amount go to Col2 and
                                                                    ' Col3 as text. If an entry lacks either element,
                                                                    ' that column keeps the default value of a new row.
                                                                    Select Case XYZ.ChildNodes(K).Name.Replace(strVar, "")
                                                                        Case "ExemptionSecCode"
                                                                            dtRowLand("Col2") = XYZ.ChildNodes(K).InnerText
                                                                        Case "ExemptionAmount"
                                                                            dtRowLand("Col3") = XYZ.ChildNodes(K).InnerText
                                                                    End Select
                                                                Next
                                                                ' The row is stamped "ITR-5" and added only after
                                                                ' its inner loop has set all the fields found.
                                                                dtRowLand("ITRType") = "ITR-5"
                                                                dtLTCG_LandDed.Rows.Add(dtRowLand)
                                                            Case "ExemptionGrandTotal"
                                                                ' The grand total turns row 11 of the property's
                                                                ' column into a Spread button cell, whose caption is
                                                                ' either the word Details or the number.
                                                                Dim btn = New ButtonCellType
                                                                ' The test reads the text of the whole
                                                                ' ExemptionOrDednUs54 element, and that text
                                                                ' includes every detail entry. The caption is
                                                                ' therefore Details only when the whole element is
                                                                ' empty; otherwise it is the parsed grand total,
                                                                ' which can be 0.
                                                                If XmlNodeTemp1.InnerText = "" Then
                                                                    btn.Text = "Details"
                                                                Else
                                                                    btn.Text = Val(XmlNodeTemp1.ChildNodes(J3).InnerText)
                                                                End If
                                                                ' The cell value holds the number from Val, which is
                                                                ' 0 for empty or non-numeric text. The caption is
                                                                ' set on the button type on its own, so a total of
                                                                ' "75000" shows 75000 on the button and stores 75000
                                                                ' as the value.
                                                                sprLTCGLand_Sheet1.Cells(11, J1 + 4).Value = Val(XmlNodeTemp1.ChildNodes(J3).InnerText)
                                                                sprLTCGLand_Sheet1.Cells(11, J1 + 4).CellType = btn

                                                        End Select

                                                    Next


                                                ' Row 12 takes this property's capital gain as raw
                                                ' text. Rows 11 and 13 hold the exemption button and
                                                ' the Tag used for the buyer rows.
                                                Case "CapgainonAssets"
                                                    sprLTCGLand_Sheet1.Cells(12, J1 + 4).Text = XmlNodeChild.ChildNodes(J1).ChildNodes(J2).InnerText
                                                Case "TrnsfImmblPrprty"
                                                    ' TrnsfImmblPrprty lists the buyers for this
                                                    ' property. Each TrnsfImmblPrprtyDtls entry becomes
                                                    ' one dtLTCG_Land row with the property number in
                                                    ' Col1 and the buyer fields in Col2 to Col7. Its
                                                    ' Description comes from the Tag in row 13 of the
                                                    ' property's column, and no total or button is set
                                                    ' for this part.
                                                    Dim ss = XmlNodeChild.ChildNodes(J1).ChildNodes(J2)
                                                    For j3 As Short = 0 To ss.ChildNodes.Count - 1
                                                        Select Case ss.ChildNodes(j3).Name.Replace(strVar, "")
                                                            Case "TrnsfImmblPrprtyDtls"
                                                                Dim ss1 = ss.ChildNodes(j3)
                                                                Dim dtRowLand As DataRow = dtLTCG_Land.NewRow
                                                                dtRowLand("AssesseeNo") = intAssesseeNo
                                                                dtRowLand("AY") = strAY
                                                                dtRowLand("Description") = sprLTCGLand_Sheet1.Cells(13, J1 + 4).Tag
                                                                ' The buyer rows use the same 1-based property
                                                                ' number as the exemption rows, so both tables refer
                                                                ' to the same column: the property in column 5 gives
                                                                ' Col1 = 2.
                                                                dtRowLand("Col1") = J1 + 1
                                                                For K As Integer = 0 To ss1.ChildNodes.Count - 1
                                                                    Select Case ss1.ChildNodes(K).Name.Replace(strVar, "")
                                                                        Case "NameOfBuyer"
                                                                            dtRowLand("Col2") = ss1.ChildNodes(K).InnerText
                                                                        Case "PANofBuyer"
                                                                            dtRowLand("Col3") = ss1.ChildNodes(K).InnerText
                                                                        Case "PercentageShare"
                                                                            dtRowLand("Col4") = ss1.ChildNodes(K).InnerText
                                                                        Case "Amount"
                                                                            dtRowLand("Col5") = ss1.ChildNodes(K).InnerText
                                                                        Case "AddressOfProperty"
                                                                            dtRowLand("Col6") = ss1.ChildNodes(K).InnerText
                                                                        Case "PinCode"
                                                                            dtRowLand("Col7") = ss1.ChildNodes(K).InnerText
                                                                    End Select
                                                                Next
                                                                ' The stamp is set after the buyer loop, so a buyer
                                                                ' entry with no known fields still adds a row that
                                                                ' holds only the keys, the Description, Col1 and the
                                                                ' stamp.
                                                                dtRowLand("ITRType") = "ITR-5"
                                                                dtLTCG_Land.Rows.Add(dtRowLand)
                                                        End Select
                                                    Next

                                            End Select
                                        Next

                                    End If
                                Next
                            End If

                        ' Slump-sale figures are single values. They go to column COl, which is 4,
                        ' in rows 1 to 5 of sprLTCG_Sheet1, and row 4 becomes the button that
                        ' shows the exemption total.
                        Case "SlumpSaleInLtcg"
                            If XmlNodeChild.HasChildNodes Then
                                For J1 As Integer = 0 To XmlNodeChild.ChildNodes.Count - 1
                                    XmlNodeTemp = XmlNodeChild.ChildNodes(J1)
                                    If Not XmlNodeTemp Is Nothing Then

                                        Select Case XmlNodeTemp.Name.Replace(strVar, "")

                                            Case "FullConsideration"
                                                ' Val keeps only the leading number, so "250000"
                                                ' shows as 250000 and empty text as 0. Rows 1 and 2
                                                ' are therefore filled with a number whenever their
                                                ' element exists, while row 3 copies the raw text.
                                                sprLTCG_Sheet1.Cells(1, COl).Text = Val(XmlNodeTemp.InnerText)
                                            Case "NetWorthOfDivision"
                                                sprLTCG_Sheet1.Cells(2, COl).Text = Val(XmlNodeTemp.InnerText)
                                            Case "SlumpBalance"
                                                sprLTCG_Sheet1.Cells(3, COl).Text = XmlNodeTemp.InnerText
                                            Case "ExemptionOrDednUs54"
                                                For J2 As Short = 0 To XmlNodeTemp.ChildNodes.Count - 1
                                                    Select Case XmlNodeTemp.ChildNodes(J2).Name.Replace(strVar, "")
                                                        Case "ExemptionOrDednUs54Dtls"
                                                            ' Each exemption detail here becomes a dtLTCG_2dDed
                                                            ' row with the section code in Col1 and the amount
                                                            ' in Col2. These rows carry no property number,
                                                            ' because the slump sale has only one column.
                                                            ' Description comes from the Tag of row 4, the
                                                            ' button row.
                                                            Dim dtRowLand As DataRow = dtLTCG_2dDed.NewRow
                                                            dtRowLand("AssesseeNo") = intAssesseeNo
                                                            dtRowLand("AY") = strAY
                                                            dtRowLand("Description") = sprLTCG_Sheet1.Cells(4, COl).Tag
                                                            Dim XyZ As XmlNode
                                                            XyZ = XmlNodeTemp.ChildNodes(J2)
                                                            For K As Integer = 0 To XyZ.ChildNodes.Count - 1
                                                                Select Case XyZ.ChildNodes(K).Name.Replace(strVar, "")
                                                                    Case "ExemptionSecCode"
                                                                        dtRowLand("Col1") = XyZ.ChildNodes(K).InnerText
                                                                    Case "ExemptionAmount"
                                                                        dtRowLand("Col2") = XyZ.ChildNodes(K).InnerText

                                                                End Select
                                                            Next
                                                            dtRowLand("ITRType") = "ITR-5"
                                                            dtLTCG_2dDed.Rows.Add(dtRowLand)
                                                        Case "ExemptionGrandTotal"
                                                            Dim btn = New ButtonCellType
                                                            ' The caption is Details whenever the total parses
                                                            ' to 0, including empty text, and is the number
                                                            ' otherwise. "0" or "" gives Details, and "40000"
                                                            ' gives 40000. In both cases the cell value is set
                                                            ' to the parsed number.
                                                            If Val(XmlNodeTemp.ChildNodes(J2).InnerText) = 0 Then
                                                                btn.Text = "Details"
                                                            Else
                                                                btn.Text = Val(XmlNodeTemp.ChildNodes(J2).InnerText)
                                                            End If
                                                            sprLTCG_Sheet1.Cells(4, COl).Value = Val(XmlNodeTemp.ChildNodes(J2).InnerText)
                                                            sprLTCG_Sheet1.Cells(4, COl).CellType = btn
                                                    End Select
                                                Next
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(5, COl).Text = XmlNodeTemp.InnerText

                                        End Select
                                    End If
                                Next
                            End If


                        ' Bond and debenture sales fill rows 7 to 15 of column 4. All the values
                        ' are copied as raw text, and row 8 is not written by this block.
                        Case "SaleofBondsDebntr"
                            If XmlNodeChild.HasChildNodes Then
                                For J1 As Integer = 0 To XmlNodeChild.ChildNodes.Count - 1
                                    XmlNodeTemp = XmlNodeChild.ChildNodes(J1)
                                    If Not XmlNodeTemp Is Nothing Then

                                        Select Case XmlNodeTemp.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(7, COl).Text = XmlNodeTemp.InnerText
                                            Case "DeductSec48"
                                                ' DeductSec48 is a group element. Its four known
                                                ' children map to rows 9 to 12, and any other child
                                                ' name is passed over.
                                                For J2 As Integer = 0 To XmlNodeTemp.ChildNodes.Count - 1
                                                    Select Case XmlNodeTemp.ChildNodes(J2).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(9, COl).Text = XmlNodeTemp.ChildNodes(J2).InnerText
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(10, COl).Text = XmlNodeTemp.ChildNodes(J2).InnerText
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(11, COl).Text = XmlNodeTemp.ChildNodes(J2).InnerText
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(12, COl).Text = XmlNodeTemp.ChildNodes(J2).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(13, COl).Text = XmlNodeTemp.InnerText
                                            ' DeductionUnderSec54 is read here as one text value
                                            ' for row 14, not as detail entries, so this block
                                            ' adds no DataTable rows and sets no button.
                                            Case "DeductionUnderSec54"
                                                sprLTCG_Sheet1.Cells(14, COl).Text = XmlNodeTemp.InnerText
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(15, COl).Text = XmlNodeTemp.InnerText
                                        End Select
                                    End If
                                Next
                            End If


                        ' The proviso block writes to column Col1, which stays 4. If a second
                        ' Proviso112Applicable element is present, it overwrites the cells of the
                        ' first.
                        Case "Proviso112Applicable"
                            If XmlNodeChild.HasChildNodes Then
                                For J1 As Integer = 0 To XmlNodeChild.ChildNodes.Count - 1
                                    XmlNodeTemp = XmlNodeChild.ChildNodes(J1)
                                    If Not XmlNodeTemp Is Nothing Then
                                        Select Case XmlNodeTemp.Name.Replace(strVar, "")

                                            Case "Proviso112SectionCode"
                                                ' The section code is turned into a display label
                                                ' for row 16. "22" and "5ACA1b" each get a fixed
                                                ' text, and any other code, empty included, sets the
                                                ' cell to an empty string, so an earlier label is
                                                ' cleared rather than kept.
                                                Select Case XmlNodeTemp.InnerText
                                                    Case "22"
                                                        sprLTCG_Sheet1.Cells(16, Col1).Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
                                                    Case "5ACA1b"
                                                        sprLTCG_Sheet1.Cells(16, Col1).Text = "GDR of an Indian company reffered in sec.115ACA"
                                                    Case Else
                                                        sprLTCG_Sheet1.Cells(16, Col1).Text = ""
                                                End Select


                                            ' The details element holds the amounts for the code
                                            ' read above. Its nested DeductSec48 group fills rows
                                            ' 19 to 22, and the remaining values fill rows 17 and
                                            ' 23 to 25.
                                            Case "Proviso112Applicabledtls"
                                                If XmlNodeTemp.HasChildNodes Then
                                                    For J2 = 0 To XmlNodeTemp.ChildNodes.Count - 1
                                                        Dim XmlNodeProviso112SectionCode As XmlNode
                                                        XmlNodeProviso112SectionCode = XmlNodeTemp.ChildNodes(J2)
                                                        Select Case XmlNodeProviso112SectionCode.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                ' FullConsideration is stored through Value as the
                                                                ' raw string, while the other rows of this block are
                                                                ' set through Text.
                                                                sprLTCG_Sheet1.Cells(17, Col1).Value = XmlNodeProviso112SectionCode.InnerText
                                                            Case "DeductSec48"
                                                                For J3 As Integer = 0 To XmlNodeProviso112SectionCode.ChildNodes.Count - 1
                                                                    Select Case XmlNodeProviso112SectionCode.ChildNodes(J3).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprLTCG_Sheet1.Cells(19, Col1).Text = XmlNodeProviso112SectionCode.ChildNodes(J3).InnerText
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(20, Col1).Text = XmlNodeProviso112SectionCode.ChildNodes(J3).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(21, Col1).Text = XmlNodeProviso112SectionCode.ChildNodes(J3).InnerText
                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(22, Col1).Text = XmlNodeProviso112SectionCode.ChildNodes(J3).InnerText
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(23, Col1).Text = XmlNodeProviso112SectionCode.InnerText
                                                            Case "DeductionUnderSec54"
                                                                sprLTCG_Sheet1.Cells(24, Col1).Text = XmlNodeProviso112SectionCode.InnerText
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(25, Col1).Text = XmlNodeProviso112SectionCode.InnerText

                                                        End Select
                                                    Next

                                                End If

                                        End Select
                                    End If
                                Next
                            End If

                        ' Equity share sales under this element fill rows 27 to 40 of column 4.
                        ' The single amounts go through Val into the cell Value and so are stored
                        ' as numbers. The deduction group in rows 29 to 36 is copied as text.
                        Case "SaleOfEquityShareUs112A"
                            If XmlNodeChild.HasChildNodes Then
                                For J1 As Integer = 0 To XmlNodeChild.ChildNodes.Count - 1
                                    XmlNodeTemp = XmlNodeChild.ChildNodes(J1)
                                    If Not XmlNodeTemp Is Nothing Then
                                        Select Case XmlNodeTemp.Name.Replace(strVar, "")

                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(27, COl).Value = Val(XmlNodeTemp.InnerText)
                                            Case "DeductSec48Sec112A"
                                                For J2 As Integer = 0 To XmlNodeTemp.ChildNodes.Count - 1
                                                    Select Case XmlNodeTemp.ChildNodes(J2).Name.Replace(strVar, "")
                                                        Case "CostOfAquisitionWoInd"
                                                            ' IIf returns an Object: 0 when the node reference
                                                            ' is Nothing, and the element's text otherwise.
                                                            ' Assigning it to Text turns it into a string.
                                                            sprLTCG_Sheet1.Cells(29, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(30, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "LTCAAcquiredBf"
                                                            sprLTCG_Sheet1.Cells(31, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "FairMarketValue"
                                                            sprLTCG_Sheet1.Cells(32, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "FullValueConsdrtn"
                                                            sprLTCG_Sheet1.Cells(33, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(34, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(35, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(36, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                    End Select
                                                Next

                                            Case "BalanceCG"
                                                ' The last four amounts, in rows 37 to 40, all go
                                                ' through Val, so a missing number is stored as 0
                                                ' rather than left blank. The threshold amount sits
                                                ' in row 38, between the balance and the section 54
                                                ' deduction.
                                                sprLTCG_Sheet1.Cells(37, COl).Value = Val(XmlNodeTemp.InnerText)
                                            Case "LessLTCGThresholdLimit"
                                                sprLTCG_Sheet1.Cells(38, COl).Value = Val(XmlNodeTemp.InnerText)
                                            Case "DeductionUnderSec54"
                                                sprLTCG_Sheet1.Cells(39, COl).Value = Val(XmlNodeTemp.InnerText)
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(40, COl).Value = Val(XmlNodeTemp.InnerText)

                                        End Select
                                    End If
                                Next
                            End If


                        ' Only three values are read here, into rows 42 to 44 of column 4. Rows 42
                        ' and 43 take the raw text through Value, while row 44 uses Text.
                        ' ExemptionOrDednUs54 is a single value in this block, not a list of
                        ' details.
                        Case "NRIProvisoSec48"
                            If XmlNodeChild.HasChildNodes Then
                                For J1 As Integer = 0 To XmlNodeChild.ChildNodes.Count - 1
                                    XmlNodeTemp = XmlNodeChild.ChildNodes(J1)
                                    If Not XmlNodeTemp Is Nothing Then
                                        Select Case XmlNodeTemp.Name.Replace(strVar, "")
                                            Case "LTCGWithoutBenefit"
                                                sprLTCG_Sheet1.Cells(42, COl).Value = XmlNodeTemp.InnerText
                                            Case "ExemptionOrDednUs54"
                                                sprLTCG_Sheet1.Cells(43, COl).Value = XmlNodeTemp.InnerText
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(44, COl).Text = XmlNodeTemp.InnerText
                                        End Select

                                    End If
                                Next
                            End If
                        ' Each NRIOnSec112and115Dtls entry gets its own column. Col2 is used for
                        ' every write and is moved on only after an entry with child nodes has
                        ' been read, so three entries fill columns 4, 5 and 6 across rows 45 to
                        ' 59.
                        Case "NRIOnSec112and115"
                            If XmlNodeChild.HasChildNodes Then
                                For J1 As Integer = 0 To XmlNodeChild.ChildNodes.Count - 1
                                    XmlNodeTemp = XmlNodeChild.ChildNodes(J1)
                                    If Not XmlNodeTemp Is Nothing Then
                                        Select Case XmlNodeTemp.Name.Replace(strVar, "")
                                            Case "NRIOnSec112and115Dtls"
                                                If XmlNodeTemp.HasChildNodes Then
                                                    For K As Integer = 0 To XmlNodeTemp.ChildNodes.Count - 1
                                                        Dim XyZ = XmlNodeTemp.ChildNodes(K)
                                                        Select Case XyZ.Name.Replace(strVar, "")
                                                            Case "SectionCode"
                                                                ' SectionCode is copied to row 45 as raw text, with
                                                                ' no label lookup like the one in the proviso
                                                                ' block's row 16.
                                                                sprLTCG_Sheet1.Cells(45, Col2).Text = XyZ.InnerText
                                                            Case "FullValueConsdRecvUnqshr"
                                                                sprLTCG_Sheet1.Cells(47, Col2).Text = XyZ.InnerText
                                                            Case "FairMrktValueUnqshr"
                                                                sprLTCG_Sheet1.Cells(48, Col2).Text = XyZ.InnerText
                                                            Case "FullValueConsdSec50CA"
                                                                sprLTCG_Sheet1.Cells(49, Col2).Text = XyZ.InnerText
                                                            Case "FullValueConsdOthUnqshr"
                                                                sprLTCG_Sheet1.Cells(50, Col2).Text = XyZ.InnerText
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(51, Col2).Text = XyZ.InnerText
                                                            Case "DeductSec48"
                                                                ' The nested deduction group fills rows 53 to 56 of
                                                                ' the current entry's column, so it stays beside the
                                                                ' entry's other values.
                                                                For J2 As Integer = 0 To XyZ.ChildNodes.Count - 1
                                                                    Select Case XyZ.ChildNodes(J2).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprLTCG_Sheet1.Cells(53, Col2).Text = XyZ.ChildNodes(J2).InnerText
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(54, Col2).Text = XyZ.ChildNodes(J2).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(55, Col2).Text = XyZ.ChildNodes(J2).InnerText
                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(56, Col2).Text = XyZ.ChildNodes(J2).InnerText
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(57, Col2).Value = XyZ.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                sprLTCG_Sheet1.Cells(58, Col2).Value = XyZ.InnerText
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(59, Col2).Text = XyZ.InnerText
                                                        End Select
                                                    Next
                                                    ' The column moves on here, after the inner loop, so
                                                    ' all the fields of one entry stay in one column. An
                                                    ' entry with no child nodes skips the If and does
                                                    ' not take up a column.
                                                    Col2 = Col2 + 1
                                                End If

                                        End Select
                                    End If

                                Next
                            End If

                        ' This block has the same layout as the resident equity-share block,
                        ' shifted down 34 rows into rows 61 to 74 of column 4. FullConsideration
                        ' moves from row 27 to row 61, and CapgainonAssets from row 40 to row 74.
                        Case "NRISaleOfEquityShareUs112A"
                            If XmlNodeChild.HasChildNodes Then
                                For J1 As Integer = 0 To XmlNodeChild.ChildNodes.Count - 1
                                    XmlNodeTemp = XmlNodeChild.ChildNodes(J1)
                                    If Not XmlNodeTemp Is Nothing Then
                                        Select Case XmlNodeTemp.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(61, COl).Value = Val(XmlNodeTemp.InnerText)
                                            Case "DeductSec48Sec112A"
                                                For J2 As Integer = 0 To XmlNodeTemp.ChildNodes.Count - 1
                                                    Select Case XmlNodeTemp.ChildNodes(J2).Name.Replace(strVar, "")
                                                        Case "CostOfAquisitionWoInd"
                                                            sprLTCG_Sheet1.Cells(63, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(64, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "LTCAAcquiredBf"
                                                            sprLTCG_Sheet1.Cells(65, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "FairMarketValue"
                                                            sprLTCG_Sheet1.Cells(66, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "FullValueConsdrtn"
                                                            sprLTCG_Sheet1.Cells(67, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(68, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(69, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(70, COl).Text = IIf(XmlNodeTemp.ChildNodes(J2) Is Nothing, 0, XmlNodeTemp.ChildNodes(J2).InnerText)
                                                    End Select
                                                Next

                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(71, COl).Value = Val(XmlNodeTemp.InnerText)
                                            Case "LessLTCGThresholdLimit"
                                                sprLTCG_Sheet1.Cells(72, COl).Value = Val(XmlNodeTemp.InnerText)
                                            Case "DeductionUnderSec54"
                                                sprLTCG_Sheet1.Cells(73, COl).Value = Val(XmlNodeTemp.InnerText)
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(74, COl).Value = Val(XmlNodeTemp.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Other asset sales fill rows 77 to 89 of column 4. The parts of the
                        ' consideration go in rows 77 to 81, the deduction group in rows 83 to 86,
                        ' the balance in row 87, the exemption button in row 88 and the capital
                        ' gain in row 89.
                        Case "SaleofAssetNA"
                            If XmlNodeChild.HasChildNodes Then
                                For J1 As Integer = 0 To XmlNodeChild.ChildNodes.Count - 1
                                    XmlNodeTemp = XmlNodeChild.ChildNodes(J1)
                                    If Not XmlNodeTemp Is Nothing Then
                                        Select Case XmlNodeTemp.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprLTCG_Sheet1.Cells(77, COl).Text = XmlNodeTemp.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprLTCG_Sheet1.Cells(78, COl).Text = XmlNodeTemp.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprLTCG_Sheet1.Cells(79, COl).Text = XmlNodeTemp.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprLTCG_Sheet1.Cells(80, COl).Text = XmlNodeTemp.InnerText
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(81, COl).Text = XmlNodeTemp.InnerText
                                            Case "DeductSec48"
                                                For J2 As Integer = 0 To XmlNodeTemp.ChildNodes.Count - 1
                                                    Select Case XmlNodeTemp.ChildNodes(J2).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(83, COl).Text = XmlNodeTemp.ChildNodes(J2).InnerText
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(84, COl).Text = XmlNodeTemp.ChildNodes(J2).InnerText
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(85, COl).Text = XmlNodeTemp.ChildNodes(J2).InnerText
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(86, COl).Text = XmlNodeTemp.ChildNodes(3).InnerText

                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(87, COl).Text = XmlNodeTemp.InnerText

                                            Case "ExemptionOrDednUs54"
                                                For J2 As Short = 0 To XmlNodeTemp.ChildNodes.Count - 1
                                                    Select Case XmlNodeTemp.ChildNodes(J2).Name.Replace(strVar, "")
                                                        Case "ExemptionOrDednUs54Dtls"
                                                            ' Exemption details for this block go to
                                                            ' dtLTCG_9dDed. Their Description comes from the Tag
                                                            ' of row 95, not from the button row 88.
                                                            Dim dtRowLand As DataRow = dtLTCG_9dDed.NewRow
                                                            dtRowLand("AssesseeNo") = intAssesseeNo
                                                            dtRowLand("AY") = strAY
                                                            dtRowLand("Description") = sprLTCG_Sheet1.Cells(95, COl).Tag
                                                            Dim XYZ = XmlNodeTemp.ChildNodes(J2)
                                                            For K As Integer = 0 To XYZ.ChildNodes.Count - 1
                                                                Select Case XYZ.ChildNodes(K).Name.Replace(strVar, "")
                                                                    Case "ExemptionSecCode"
                                                                        dtRowLand("Col1") = XYZ.ChildNodes(K).InnerText

                                                                    Case "ExemptionAmount"
                                                                        dtRowLand("Col2") = XYZ.ChildNodes(K).InnerText

                                                                End Select
                                                            Next
                                                            dtRowLand("ITRType") = "ITR-5"
                                                            dtLTCG_9dDed.Rows.Add(dtRowLand)

                                                        Case "ExemptionGrandTotal"
                                                            Dim btn = New ButtonCellType
                                                            ' The same caption rule as the slump sale applies: a
                                                            ' total that parses to 0 shows Details, and any
                                                            ' other total shows its number. Row 88 gets the
                                                            ' parsed value either way.
                                                            If Val(XmlNodeTemp.ChildNodes(J2).InnerText) = 0 Then
                                                                btn.Text = "Details"
                                                            Else
                                                                btn.Text = Val(XmlNodeTemp.ChildNodes(J2).InnerText)
                                                            End If
                                                            sprLTCG_Sheet1.Cells(88, COl).Value = Val(XmlNodeTemp.ChildNodes(J2).InnerText)
                                                            sprLTCG_Sheet1.Cells(88, COl).CellType = btn
                                                    End Select


                                                Next
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(89, COl).Text = XmlNodeTemp.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' The flag is copied as text to row 90. It does not decide whether
                        ' UnutilizedCg is read, which depends only on that element being present.
                        Case "UnutilizedLtcgFlag"
                            sprLTCG_Sheet1.Cells(90, COl).Text = XmlNodeChild.InnerText
                        ' Each UnutilizedCg child is one entry. It becomes a dtLTCG_DeemedInc row,
                        ' and its AmtUnutilized amounts are summed for the button in row 91.
                        Case "UnutilizedCg"
                            If XmlNodeChild.HasChildNodes Then
                                ' The running total of unutilized amounts across all entries. It
                                ' starts again at 0 for each UnutilizedCg element, so a second
                                ' such element replaces the button in row 91 rather than adding to
                                ' it.
                                Dim totUnutlAmt As Double = 0
                                For J2 = 0 To XmlNodeChild.ChildNodes.Count - 1
                                    Dim XyZ = XmlNodeChild.ChildNodes(J2)
                                    Dim dtRowLand As DataRow = dtLTCG_DeemedInc.NewRow
                                    dtRowLand("AssesseeNo") = intAssesseeNo
                                    dtRowLand("AY") = strAY
                                    ' Description comes from the Tag of row 98 in column 4. These
                                    ' rows have no entry number, and the entries are told apart
                                    ' only by the fields read below.
                                    dtRowLand("Description") = sprLTCG_Sheet1.Cells(98, COl).Tag

                                    For K As Integer = 0 To XyZ.ChildNodes.Count - 1
                                        Select Case XyZ.ChildNodes(K).Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                dtRowLand("Col1") = XyZ.ChildNodes(K).InnerText
                                            Case "SectionClmd"
                                                dtRowLand("Col2") = XyZ.ChildNodes(K).InnerText
                                            Case "YrInWhichAssetAcq"
                                                dtRowLand("Col3") = XyZ.ChildNodes(K).InnerText
                                            Case "AmtUtilized"
                                                ' Both amounts are stored as numbers via Val, so
                                                ' missing or non-numeric text is stored as 0 and
                                                ' adds nothing to the total.
                                                dtRowLand("Col4") = Val(XyZ.ChildNodes(K).InnerText)
                                            Case "AmtUnutilized"
                                                dtRowLand("Col5") = Val(XyZ.ChildNodes(K).InnerText)
                                                totUnutlAmt = totUnutlAmt + Val(XyZ.ChildNodes(K).InnerText)
                                        End Select
                                    Next
                                    dtRowLand("ITRType") = "ITR-5"
                                    dtLTCG_DeemedInc.Rows.Add(dtRowLand)
                                Next

                                Dim btn1 = New ButtonCellType
                                ' Two entries with 1000 and 500 unutilized give 1500, so both the
                                ' button caption and the cell value are 1500. A total of 0 gives
                                ' the caption Details and leaves the cell's value as it was.
                                If totUnutlAmt <> 0 Then
                                    btn1.Text = totUnutlAmt
                                    sprLTCG_Sheet1.Cells(91, COl).Value = totUnutlAmt
                                    sprLTCG_Sheet1.Cells(91, COl).CellType = btn1
                                Else
                                    btn1.Text = "Details"
                                    sprLTCG_Sheet1.Cells(91, COl).CellType = btn1
                                End If
                            End If
                        ' The deemed gain amount in row 92 and its total in row 93 are copied as
                        ' raw text, with no Val.
                        Case "AmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(92, COl).Text = XmlNodeChild.InnerText

                        Case "TotalAmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(93, COl).Text = XmlNodeChild.InnerText

                        ' NRICgDTAA entries become table rows, not fixed cells. Each child fills
                        ' row j of sprDeduct9_Sheet1 with its fields in columns 0 to 9, so three
                        ' entries fill three rows in a row.
                        Case "NRICgDTAA"
                            If XmlNodeChild.HasChildNodes Then
                                For J2 = 0 To XmlNodeChild.ChildNodes.Count - 1
                                    Dim XyZ = XmlNodeChild.ChildNodes(J2)
                                    For J4 As Integer = 0 To XyZ.ChildNodes.Count - 1
                                        Select Case XyZ.ChildNodes(J4).Name.Replace(strVar, "")

                                            Case "DTAAamt"
                                                sprDeduct9_Sheet1.Cells(j, 0).Text = XyZ.ChildNodes(J4).InnerText
                                            Case "ItemNoincl"
                                                sprDeduct9_Sheet1.Cells(j, 1).Text = XyZ.ChildNodes(J4).InnerText
                                            Case "CountryName"
                                                sprDeduct9_Sheet1.Cells(j, 2).Text = XyZ.ChildNodes(J4).InnerText
                                            Case "CountryCode"
                                                sprDeduct9_Sheet1.Cells(j, 3).Text = XyZ.ChildNodes(J4).InnerText
                                            Case "DTAAarticle"
                                                sprDeduct9_Sheet1.Cells(j, 4).Text = XyZ.ChildNodes(J4).InnerText
                                            Case "RateAsPerTreaty"
                                                sprDeduct9_Sheet1.Cells(j, 5).Text = XyZ.ChildNodes(J4).InnerText
                                            Case "TaxRescertifiedFlag"
                                                ' Only the exact text "Y" becomes Yes. "y", "N" and
                                                ' an empty flag all show No.
                                                sprDeduct9_Sheet1.Cells(j, 6).Text = IIf(XyZ.ChildNodes(J4).InnerText = "Y", "Yes", "No")
                                            Case "SecITAct"
                                                sprDeduct9_Sheet1.Cells(j, 7).Text = XyZ.ChildNodes(J4).InnerText

                                            Case "RateAsPerITAct"
                                                sprDeduct9_Sheet1.Cells(j, 8).Text = XyZ.ChildNodes(J4).InnerText
                                            Case "ApplicableRate"
                                                sprDeduct9_Sheet1.Cells(j, 9).Text = XyZ.ChildNodes(J4).InnerText
                                        End Select
                                    Next

                                    ' j moves on once per entry even when that entry had no known
                                    ' fields, so such an entry leaves a blank row in the grid.
                                    j = j + 1

                                Next
                            End If
                        ' The three totals go to plain text boxes, not to the grid, and are copied
                        ' as raw text without Val.
                        Case "TotalAmtNotTaxUsDTAALtcg"
                            txtLTCGNotChargeableTaxDTAA.Text = XmlNodeChild.InnerText
                        Case "TotalAmtTaxUsDTAALtcg"
                            txtLTCGSpecialRateIndiaDTAA.Text = XmlNodeChild.InnerText

                        Case "TotalLTCG"
                            txtTotalLTCG.Text = XmlNodeChild.InnerText


                    End Select
                End If
            Next
        End If
    End Sub
End Class
