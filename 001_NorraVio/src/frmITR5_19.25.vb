' Imports the business-and-profession schedule of an ITR-5 XML return into the form's controls,
' reading from the return already loaded into the form-level XmlDoc. The single routine finds the
' first CorpScheduleBP element and walks its children and grandchildren, routing each recognised
' element by name to a fixed destination. Most amounts land in column 5 of sprSchBP_Sheet1.
' Current-year set-off figures go to sprBPSetOff_Sheet1, one overall total goes to
' txtNetTotalFromBP, and each exempt-income detail becomes a new row in dtBP_Exempt. The routine
' relies on form state it never sets itself: XmlDoc, nsmgr and strVar for the lookup,
' intAssesseeNo and strAY for the new rows, and the Tag of cell (31, 3). All runtime errors are
' swallowed, so a bad element leaves its cell untouched instead of stopping the import.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Xml

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Pulls every recognised figure out of the schedule in one pass and returns nothing, so the
    ''' only result is what appears on the form. It writes only the cells whose elements are present
    ''' and clears nothing first. A cell whose element is missing from this XML therefore keeps
    ''' whatever it already held. Because the method only appends to dtBP_Exempt, running it twice
    ''' on the same form adds the exempt-income rows a second time.
    ''' </summary>
    Private Sub ImportITR5ScheduleBP()
        ' With Resume Next, a failing statement is skipped and execution carries on with the next
        ' one. A missing column in dtBP_Exempt, a cell outside the grid or any other exception
        ' leaves just that one value unwritten, with no message. Any code added to this method
        ' inherits the same silent behaviour, so it must check for failure explicitly where a
        ' failure matters.
        On Error Resume Next
        Dim ColIndex As Integer
        ' Every value of the main schedule goes into this one column, so only the row number
        ' differs between cases. Moving the amounts to another grid column means changing this
        ' constant, not the cases below.
        ColIndex = 5
        ' Despite its name, this holds a single element, the schedule root, whose child nodes are
        ' iterated below.
        Dim NodeList As XmlNode
        ' The "//" in the XPath searches the whole document, and SelectSingleNode keeps only the
        ' first match in document order, so a second CorpScheduleBP would be ignored. strVar is
        ' prefixed here and stripped from names below, so both uses must agree. If nsmgr cannot
        ' resolve the query it throws, and Resume Next then leaves NodeList as Nothing.
        NodeList = XmlDoc.SelectSingleNode("//" + strVar + "CorpScheduleBP", nsmgr)
        ' A missing schedule or a failed query ends the import before anything on the form is
        ' touched.
        If NodeList Is Nothing Then
            Exit Sub
        End If
        ' An element without children has nothing to import, so the whole walk is skipped and the
        ' form is left as it was.
        If NodeList.HasChildNodes = True Then
            ' Children are visited in document order. If the same element appears twice, the later
            ' one overwrites the cell the earlier one wrote, because both map to the same row.
            For i As Integer = 0 To NodeList.ChildNodes.Count - 1
                Dim Node As XmlNode
                Node = NodeList.ChildNodes(i)
                If Not Node Is Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not only a leading
                    ' one, leaving the bare element name to match. Whitespace or comment nodes are
                    ' named "#text" or "#comment" and match no Case, as does any element name not
                    ' listed. All of these fall through with no Case Else and are skipped
                    ' silently.
                    Select Case Node.Name.Replace(strVar, "")
                        ' This section fills rows 1 to 109 of column 5. The cases are not in row
                        ' order: ProfitLossUs44BB writes row 13 but is listed after row 18, and
                        ' DeemIncUs3380HHD80IA writes row 68 next to row 55. When adding an
                        ' element, choose its row by the grid layout and confirm that no other
                        ' Case already writes that row.
                        Case "BusinessIncOthThanSpec"
                            If Node.HasChildNodes = True Then
                                For j As Integer = 0 To Node.ChildNodes.Count - 1
                                    If Not Node.ChildNodes(j) Is Nothing Then
                                        ' Only direct children of the section are matched here.
                                        ' Deeper levels are read only where a Case opens another
                                        ' loop over that child's ChildNodes.
                                        Select Case Node.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "ProfBfrTaxPL"
                                                ' Val reads the leading number in the text and stops
                                                ' at the first character it cannot use. For example,
                                                ' "150000.00" gives 150000, "12abc" gives 12, and
                                                ' text with no leading number gives 0. With Option
                                                ' Strict Off the resulting Double is turned back
                                                ' into a string for the cell, so trailing zeros and
                                                ' other formatting from the XML are not kept.
                                                sprSchBP_Sheet1.Cells(1, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "NetPLFromSpecBus"
                                                sprSchBP_Sheet1.Cells(2, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "NetProfLossSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(3, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' The five income heads credited to profit and loss
                                            ' are nested one level deeper and fill rows 4 to 8.
                                            ' The same child names under ExpDebToPLOthHeadDtls go
                                            ' to rows 34 to 38, so the parent Case, not the child
                                            ' name, decides the row.
                                            Case "IncRecCredPLOthHeadDtls"
                                                If Node.ChildNodes(j).HasChildNodes = True Then
                                                    ' Each grandchild name has strVar stripped the same
                                                    ' way as its parent before it is compared.
                                                    For k As Integer = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(4, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(5, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(6, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "UnderSec115BBF"
                                                                sprSchBP_Sheet1.Cells(7, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "UnderSec115BBG"
                                                                sprSchBP_Sheet1.Cells(8, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' This flat element and PLUs44sChapXIIGUs115B write
                                            ' rows 20 and 21. Those rows sit between the nested
                                            ' groups that fill rows 9 to 19 and rows 22 to 26.
                                            Case "PLUs44sChapXIIGOthrUs115B"
                                                sprSchBP_Sheet1.Cells(20, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "ProfitLossInclRefrdSec"
                                                'Profit of a Business covered u/s 44AD
                                                If Node.ChildNodes(j).HasChildNodes = True Then
                                                    ' This block fills rows 9 to 19. Row 13 comes from
                                                    ' ProfitLossUs44BB, which is placed last among the
                                                    ' 44-series cases even though its row falls in the
                                                    ' middle.
                                                    For k As Integer = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "ProfitLossUs44AD"
                                                                sprSchBP_Sheet1.Cells(9, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ProfitLossUs44ADA"
                                                                sprSchBP_Sheet1.Cells(10, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ProfitLossUs44AE"
                                                                sprSchBP_Sheet1.Cells(11, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ProfitLossUs44B"
                                                                sprSchBP_Sheet1.Cells(12, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ProfitLossUs44BBA"
                                                                sprSchBP_Sheet1.Cells(14, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ProfitLossUs44BBB"
                                                                sprSchBP_Sheet1.Cells(15, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ProfitLossUs44D"
                                                                sprSchBP_Sheet1.Cells(16, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ProfitLossUs44DA"
                                                                sprSchBP_Sheet1.Cells(17, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ProfitLossUs44DB"
                                                                sprSchBP_Sheet1.Cells(18, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ProfitLossUs44BB"
                                                                sprSchBP_Sheet1.Cells(13, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "FirstSchITActOthr115B"
                                                                sprSchBP_Sheet1.Cells(19, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "PLUs44sChapXIIGUs115B"
                                                sprSchBP_Sheet1.Cells(21, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' The total for covered activities goes to row 27. Its
                                            ' parts, under ProfitFrmActCvrd, go to rows 22 to 26.
                                            ' No Case writes row 28.
                                            Case "TotalProfitFrmActCvrd"
                                                sprSchBP_Sheet1.Cells(27, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' Each rule-wise amount maps to its own row from 22 to
                                            ' 26, in the same order as the cases below.
                                            Case "ProfitFrmActCvrd"
                                                If Node.ChildNodes(j).HasChildNodes = True Then
                                                    For k As Integer = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "ProfitFrmActCvrdUndrRule7"
                                                                sprSchBP_Sheet1.Cells(22, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ProfitFrmActCvrdUndrRule7A"
                                                                sprSchBP_Sheet1.Cells(23, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ProfitFrmActCvrdUndrRule7B1"
                                                                sprSchBP_Sheet1.Cells(24, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ProfitFrmActCvrdUndrRule7B1A"
                                                                sprSchBP_Sheet1.Cells(25, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ProfitFrmActCvrdUndrRule8"
                                                                sprSchBP_Sheet1.Cells(26, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' IncCredPL supplies rows 29 to 32 of the grid. Its
                                            ' OtherExmptIncDtls children are the one place in this
                                            ' method where XML becomes data rows instead of cells.
                                            Case "IncCredPL"
                                                If Node.ChildNodes(j).HasChildNodes = True Then
                                                    For k As Integer = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "FirmShareInc"
                                                                sprSchBP_Sheet1.Cells(29, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "AOPBOISharInc"
                                                                sprSchBP_Sheet1.Cells(30, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            ' Every OtherExmptIncDtls element adds exactly one
                                                            ' row to dtBP_Exempt and leaves the grid alone.
                                                            ' Several such elements add several rows, while an
                                                            ' element with no children adds none.
                                                            Case "OtherExmptIncDtls"
                                                                If Node.ChildNodes(j).ChildNodes(k).HasChildNodes = True Then
                                                                    Dim drNew As DataRow
                                                                    ' NewRow returns a detached row carrying the table's
                                                                    ' columns. It joins dtBP_Exempt only at Rows.Add
                                                                    ' below, so every value set in between is already in
                                                                    ' place when the row is added.
                                                                    drNew = dtBP_Exempt.NewRow
                                                                    ' The assessee number and assessment year tie each
                                                                    ' detail row to the return being imported; both come
                                                                    ' from form-level fields and are not checked here.
                                                                    drNew("AssesseeNo") = intAssesseeNo
                                                                    drNew("AY") = strAY
                                                                    ' The description is copied from the Tag of cell
                                                                    ' (31, 3), which is on the same row that OthExempInc
                                                                    ' fills in column 5. Every row added here therefore
                                                                    ' gets the same description.
                                                                    drNew("Description") = sprSchBP_Sheet1.Cells(31, 3).Tag
                                                                    Dim ChildNode As XmlNode
                                                                    ChildNode = Node.ChildNodes(j).ChildNodes(k)
                                                                    ' Name and amount are copied as raw InnerText
                                                                    ' without Val, so Col2 keeps the exact text from the
                                                                    ' XML. If either child is missing, its column keeps
                                                                    ' the table's default for a new row.
                                                                    For l As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                                                        Select Case ChildNode.ChildNodes(l).Name.Replace(strVar, "")
                                                                            Case "OperatingRevenueName"
                                                                                drNew("Col1") = ChildNode.ChildNodes(l).InnerText
                                                                            Case "OperatingRevenueAmt"
                                                                                drNew("Col2") = ChildNode.ChildNodes(l).InnerText
                                                                        End Select
                                                                    Next
                                                                    ' ITRType is set after the loop, so no child element
                                                                    ' can override it.
                                                                    drNew("ITRType") = "ITR-5"
                                                                    ' Rows.Add checks the row against the table's
                                                                    ' constraints. If that throws, Resume Next drops the
                                                                    ' row and the import carries on.
                                                                    dtBP_Exempt.Rows.Add(drNew)
                                                                End If

                                                            ' OthExempInc and TotExempInc are plain amounts for
                                                            ' rows 31 and 32, read independently of the detail
                                                            ' rows built above.
                                                            Case "OthExempInc"
                                                                sprSchBP_Sheet1.Cells(31, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "TotExempInc"
                                                                sprSchBP_Sheet1.Cells(32, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' The balance after the income credited to profit and
                                            ' loss goes to row 33, between the credited-income
                                            ' block and the debited-expense block.
                                            Case "BalancePLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(33, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' Expenses debited under other heads reuse the child
                                            ' names from rows 4 to 8 but write rows 34 to 38.
                                            Case "ExpDebToPLOthHeadDtls"
                                                If Node.ChildNodes(j).HasChildNodes = True Then
                                                    For k As Integer = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(34, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(35, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(36, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "UnderSec115BBF"
                                                                sprSchBP_Sheet1.Cells(37, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "UnderSec115BBG"
                                                                sprSchBP_Sheet1.Cells(38, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' ExpDebToPLExemptInc, its section 14A disallowance
                                            ' and TotExpDebPL fill rows 39 to 41. The adjusted
                                            ' profit after them goes to row 42.
                                            Case "ExpDebToPLExemptInc"
                                                sprSchBP_Sheet1.Cells(39, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "ExpDebToPLExemptIncDisAllwUs14A"
                                                sprSchBP_Sheet1.Cells(40, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "TotExpDebPL"
                                                sprSchBP_Sheet1.Cells(41, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "AdjustedPLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(42, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' Book depreciation goes to row 43, just before the
                                            ' income-tax depreciation block.
                                            Case "DepreciationDebPLCosAct"
                                                sprSchBP_Sheet1.Cells(43, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' Depreciation allowable under the Act fills rows 45
                                            ' to 47, ending with its total. No Case writes row 44.
                                            Case "DepreciationAllowITAct32"
                                                If Node.ChildNodes(j).HasChildNodes = True Then
                                                    For k As Integer = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "DepreciationAllowUs32_1_ii"
                                                                sprSchBP_Sheet1.Cells(45, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "DepreciationAllowUs32_1_i"
                                                                sprSchBP_Sheet1.Cells(46, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "TotDeprAllowITAct"
                                                                sprSchBP_Sheet1.Cells(47, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' The profit after depreciation goes to row 48, ahead
                                            ' of the add-backs.
                                            Case "AdjustPLAfterDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(48, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' Rows 49 to 77 hold amounts added back, one flat
                                            ' element per row. DeemIncUs3380HHD80IA (row 68) and
                                            ' AnyOthIncNotInclInExpDisallowPL (row 76) are listed
                                            ' out of row order. Their total,
                                            ' TotAfterAddToPLDeprOthSpecInc, goes to row 78.
                                            Case "AmtDebPLDisallowUs36"
                                                sprSchBP_Sheet1.Cells(49, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "AmtDebPLDisallowUs37"
                                                sprSchBP_Sheet1.Cells(50, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "AmtDebPLDisallowUs40"
                                                sprSchBP_Sheet1.Cells(51, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "AmtDebPLDisallowUs40A"
                                                sprSchBP_Sheet1.Cells(52, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "AmtDebPLDisallowUs43B"
                                                sprSchBP_Sheet1.Cells(53, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "InterestDisAllowUs23SMEAct"
                                                sprSchBP_Sheet1.Cells(54, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs41"
                                                sprSchBP_Sheet1.Cells(55, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs3380HHD80IA"
                                                sprSchBP_Sheet1.Cells(68, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs32AC"
                                                sprSchBP_Sheet1.Cells(56, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs32AD"
                                                sprSchBP_Sheet1.Cells(57, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs33AB"
                                                sprSchBP_Sheet1.Cells(58, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs33ABA"
                                                sprSchBP_Sheet1.Cells(59, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs35ABA"
                                                sprSchBP_Sheet1.Cells(60, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs35ABB"
                                                sprSchBP_Sheet1.Cells(61, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs35AC"
                                                sprSchBP_Sheet1.Cells(62, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs40A3A"
                                                sprSchBP_Sheet1.Cells(63, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs33AC"
                                                sprSchBP_Sheet1.Cells(64, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs72A"
                                                sprSchBP_Sheet1.Cells(65, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs80HHD"
                                                sprSchBP_Sheet1.Cells(66, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs80IA"
                                                sprSchBP_Sheet1.Cells(67, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs43CA"
                                                sprSchBP_Sheet1.Cells(69, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "OthItemDisallowUs28To44DB"
                                                sprSchBP_Sheet1.Cells(70, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "AnyOthIncNotInclInExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(76, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' The salary, bonus, commission, interest and
                                            ' other-expense disallowances take consecutive rows 71
                                            ' to 75, after row 76 has already appeared in the
                                            ' list.
                                            Case "SalaryExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(71, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "BonusExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(72, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "CommissionExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(73, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "InterestExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(74, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "OthersExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(75, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "IncProfDecLossAccICDSAdj"
                                                sprSchBP_Sheet1.Cells(77, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "TotAfterAddToPLDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(78, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' The deductions fill rows 79 to 85, with their total
                                            ' in row 86 and the profit after them in row 87.
                                            Case "DeductUs32_1_iii"
                                                sprSchBP_Sheet1.Cells(79, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeductUs32AD"
                                                sprSchBP_Sheet1.Cells(80, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DebPLUs35ExcessAmt"
                                                sprSchBP_Sheet1.Cells(81, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "AmtDisallUs40NowAllow"
                                                sprSchBP_Sheet1.Cells(82, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "AmtDisallUs43BNowAllow"
                                                sprSchBP_Sheet1.Cells(83, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "AnyOthAmtAllDeduct"
                                                sprSchBP_Sheet1.Cells(84, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DecProfIncLossAccICDSAdj"
                                                sprSchBP_Sheet1.Cells(85, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "TotDeductionAmts"
                                                sprSchBP_Sheet1.Cells(86, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "PLAftAdjDedBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(87, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' Deemed profits under the presumptive sections fill
                                            ' rows 89 to 99, with their total in row 100. No Case
                                            ' writes row 88.
                                            Case "DeemedProfitBusUs"
                                                If Node.ChildNodes(j).HasChildNodes = True Then
                                                    For k As Integer = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "Section44AD"
                                                                sprSchBP_Sheet1.Cells(89, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44ADA"
                                                                sprSchBP_Sheet1.Cells(90, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44AE"
                                                                sprSchBP_Sheet1.Cells(91, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44B"
                                                                sprSchBP_Sheet1.Cells(92, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44BB"
                                                                sprSchBP_Sheet1.Cells(93, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44BBA"
                                                                sprSchBP_Sheet1.Cells(94, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44BBB"
                                                                sprSchBP_Sheet1.Cells(95, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44D"
                                                                sprSchBP_Sheet1.Cells(96, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44DA"
                                                                sprSchBP_Sheet1.Cells(97, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44DB"
                                                                sprSchBP_Sheet1.Cells(98, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "FirstSchTActOther"
                                                                sprSchBP_Sheet1.Cells(99, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "TotDeemedProfitBusUs"
                                                                sprSchBP_Sheet1.Cells(100, ColIndex).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' The net figure after all adjustments goes to row
                                            ' 101, ahead of the rule-wise split.
                                            Case "NetPLAftAdjBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(101, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' NetPLBusOthThanSpec7A7B7C writes row 108, below the
                                            ' rule-wise chargeable incomes in rows 102 to 107 that
                                            ' follow it in the code.
                                            Case "NetPLBusOthThanSpec7A7B7C"
                                                sprSchBP_Sheet1.Cells(108, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "ChrgblIncUndrRule7"
                                                sprSchBP_Sheet1.Cells(102, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemedChrgblIncUndrRule7A"
                                                sprSchBP_Sheet1.Cells(103, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemedChrgblIncUndrRule7B1"
                                                sprSchBP_Sheet1.Cells(104, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemedChrgblIncUndrRule7B1A"
                                                sprSchBP_Sheet1.Cells(105, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemedChrgblIncUndrRule8"
                                                sprSchBP_Sheet1.Cells(106, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "IncomeOtherThanRule"
                                                sprSchBP_Sheet1.Cells(107, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' The balance deemed to come from agriculture closes
                                            ' this section at row 109.
                                            Case "BalIncDeemedFrmAgri"
                                                sprSchBP_Sheet1.Cells(109, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Speculative business fills rows 111 to 114, one flat element per row,
                        ' with no deeper nesting read. No Case writes row 110.
                        Case "SpecBusinessInc"
                            If Node.HasChildNodes = True Then
                                For j As Integer = 0 To Node.ChildNodes.Count - 1
                                    If Not Node.ChildNodes(j) Is Nothing Then
                                        Select Case Node.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecBus"
                                                sprSchBP_Sheet1.Cells(111, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "AdditionUs28to44DB"
                                                sprSchBP_Sheet1.Cells(112, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeductUs28to44DB"
                                                sprSchBP_Sheet1.Cells(113, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "AdjustedPLFrmSpecuBus"
                                                sprSchBP_Sheet1.Cells(114, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' The specified-business section fills rows 116 to 122. No Case writes row
                        ' 115.
                        Case "IncSpecifiedBusiness"
                            If Node.HasChildNodes = True Then
                                For j As Integer = 0 To Node.ChildNodes.Count - 1
                                    If Not Node.ChildNodes(j) Is Nothing Then
                                        Select Case Node.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(116, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "AddSec28to44DB"
                                                sprSchBP_Sheet1.Cells(117, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DedSec28to44DBOTDedSec35AD"
                                                sprSchBP_Sheet1.Cells(118, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "ProfitLossSpecifiedBusiness"
                                                sprSchBP_Sheet1.Cells(119, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DedSec35AD"
                                                sprSchBP_Sheet1.Cells(120, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "ProfitLossSpecifiedBusFinal"
                                                sprSchBP_Sheet1.Cells(121, ColIndex).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' DetailNode is not tested with HasChildNodes, but an
                                            ' element with no children has a count of zero, so the
                                            ' loop does not run. For each DedUs35ADSubSec5 child,
                                            ' row 122 is set through Value, not Text, to the
                                            ' InnerText of the whole details element. That text
                                            ' joins the text of all its descendants and is stored
                                            ' as an unconverted string, not passed through Val.
                                            Case "DedUs35ADSubSec5Dtls"
                                                Dim DetailNode As XmlNode
                                                DetailNode = Node.ChildNodes(j)
                                                For l As Integer = 0 To DetailNode.ChildNodes.Count - 1
                                                    Select Case DetailNode.ChildNodes(l).Name.Replace(strVar, "")
                                                        Case "DedUs35ADSubSec5"
                                                            sprSchBP_Sheet1.Cells(122, ColIndex).Value = Node.ChildNodes(j).InnerText
                                                    End Select
                                                Next
                                        End Select
                                    End If
                                Next
                            End If
                        ' The overall business-income figure goes to a text box, not a grid. The
                        ' element's complete InnerText is passed through Val.
                        Case "IncChrgUnHdProftGain"
                            txtNetTotalFromBP.Text = Val(Node.InnerText)

                        ' Current-year set-off figures go to sprBPSetOff_Sheet1. Rows 4, 5 and 6
                        ' take speculative, specified and section 115B income. Each row is split
                        ' across column 2 (income of the year under the head), column 3 (loss set
                        ' off) and column 4 (income after set-off). The three child names are
                        ' shared, so only the parent element decides the row.
                        Case "BusSetoffCurrYr"
                            If Node.HasChildNodes = True Then
                                For j As Integer = 0 To Node.ChildNodes.Count - 1
                                    If Not Node.ChildNodes(j) Is Nothing Then
                                        Select Case Node.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "LossSetOffOnBusLoss"
                                                ' This value is written as raw InnerText, not
                                                ' through Val, so cell (3, 3) shows the element's
                                                ' text exactly as it appears in the XML.
                                                sprBPSetOff_Sheet1.Cells(3, 3).Text = Node.ChildNodes(j).InnerText
                                            Case "SpeculativeInc"
                                                ' Speculative income goes to row 4, with the three
                                                ' shared child names picking columns 2, 3 and 4.
                                                If Node.ChildNodes(j).HasChildNodes = True Then
                                                    For k As Integer = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(4, 2).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(4, 3).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(4, 4).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "SpecifiedInc"
                                                ' Specified income goes to row 5, using the same
                                                ' three-column layout as the speculative row.
                                                If Node.ChildNodes(j).HasChildNodes = True Then
                                                    For k As Integer = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(5, 2).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(5, 3).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(5, 4).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "ProfGainUs115B"
                                                ' Income under section 115B goes to row 6, using the
                                                ' same three-column layout.
                                                If Node.ChildNodes(j).HasChildNodes = True Then
                                                    For k As Integer = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(6, 2).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(6, 3).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(6, 4).Text = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' The two totals sit in column 4 only: the total set
                                            ' off in row 7 and the loss remaining in row 8.
                                            Case "TotLossSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(7, 4).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "LossRemainSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(8, 4).Text = Val(Node.ChildNodes(j).InnerText)
                                        End Select
                                    End If
                                Next
                            End If


                    End Select
                End If
            Next

        End If

    End Sub

	
End Class
