' Loads the business-income schedule of an income-tax return XML document into this form's grids
' and text boxes. ImportITR3ScheduleBP finds one root element by XPath, walks its children and
' their descendants, and uses each element's name, with the namespace prefix removed, to pick a
' fixed grid cell or text box for that element's InnerText. Most values land in column 5 of
' sprSchBP_Sheet1. Others go to sprBP1_Sheet1, sprBPSec_Sheet1, sprBPSetOff_Sheet1 and five text
' boxes. Once everything is copied, btnBP1_Click runs so that the form can react to the loaded
' values. Elements the code does not name are ignored, and cells whose element is missing keep
' whatever text they already had.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Data.OleDb
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc and nsmgr must come from the same load: nsmgr has to map the prefix in strVar, or the
    ''' XPath lookup cannot resolve it. strVar is used twice: glued in front of RootNodeName to find
    ''' the root, and removed from every element name before the Select Case tests. For example,
    ''' with strVar "p:" and RootNodeName "Root", the query is "//p:Root", and a child named
    ''' "p:Salary" is matched as "Salary". Nothing is returned; the results are the changed form
    ''' controls.
    ''' </summary>
    Private Sub ImportITR3ScheduleBP(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With this handler any runtime error, such as a bad cell index or a failed conversion,
        ' does not stop the import. Execution moves on to the next statement, so one bad element
        ' does not lose the others. The cost is that failures leave no trace.
        On Error Resume Next
        ' Fixed column index used for every sprSchBP_Sheet1 write below. All schedule values for
        ' this import go into column 5, and only the row changes from tag to tag.
        Dim j As Integer = 5
        ' "//" searches the whole document, and SelectSingleNode returns only the first match. If
        ' the document holds more than one such element, the later ones are never read.
        Dim rootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' When the schedule element is absent, the method leaves at once. No control is touched,
        ' and btnBP1_Click at the end is not called either.
        If rootNode Is Nothing Then
            Return
        End If
        Dim xNode As XmlNode
        ' Children are visited in document order, and each assignment overwrites its target. If a
        ' tag appears twice, the value of the later occurrence stays in the cell.
        If rootNode.HasChildNodes Then
            For xNodeInd As Integer = 0 To rootNode.ChildNodes.Count - 1
                xNode = rootNode.ChildNodes(xNodeInd)
                If Not xNode Is Nothing Then
                    ' Dispatch on the top-level section name. Each section has its own nested
                    ' Select Case that maps a child tag to a fixed row. The same child tag name
                    ' can therefore land in different rows depending on its parent section.
                    Select Case xNode.Name.Replace(strVar, "")
                        Case "BusinessIncOthThanSpec"
                            If xNode.HasChildNodes Then
                                For Me_xNodeInd1 As Integer = 0 To xNode.ChildNodes.Count - 1
                                    If Not xNode.ChildNodes(Me_xNodeInd1) Is Nothing Then
                                        ' Row map for the non-speculative section: rows 1 to 10,
                                        ' 12 to 26 and 28 onward to 67 of column j. Rows 11, 27,
                                        ' 54 and 68 receive nothing from this method.
                                        Select Case xNode.ChildNodes(Me_xNodeInd1).Name.Replace(strVar, "")
                                            Case "ProfBfrTaxPL"
                                                ' Text is set as raw InnerText with no number
                                                ' parsing. InnerText joins all descendant text, so a
                                                ' leaf element gives just its value.
                                                sprSchBP_Sheet1.Cells(1, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "NetPLFromSpecBus"
                                                sprSchBP_Sheet1.Cells(2, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "NetPLFromSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(3, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            ' Grouped income credited to profit and loss. Each
                                            ' grandchild maps to one row from 4 to 9, in the same
                                            ' head order that ExpDebToPLOthHeadDtls later uses for
                                            ' rows 17 to 22.
                                            Case "IncRecCredPLOthHeadDtls"
                                                If xNode.ChildNodes(Me_xNodeInd1).HasChildNodes Then
                                                    For Me_xNodeInd As Integer = 0 To xNode.ChildNodes(Me_xNodeInd1).ChildNodes.Count - 1
                                                        ' Only the grandchild names listed here are mapped;
                                                        ' any other grandchild under this group is skipped
                                                        ' without error.
                                                        Select Case xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).Name.Replace(strVar, "")
                                                            Case "Salary"
                                                                sprSchBP_Sheet1.Cells(4, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(5, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(6, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(7, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "Us115BBF"
                                                                sprSchBP_Sheet1.Cells(8, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "Us115BBG"
                                                                sprSchBP_Sheet1.Cells(9, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Row 10 is filled straight from this element's text
                                            ' and does not depend on the group above.
                                            Case "PLUs44sChapXIIG"
                                                sprSchBP_Sheet1.Cells(10, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "IncCredPL"
                                                ' Row pointer into sprBP1_Sheet1, declared inside
                                                ' this Case. It restarts at 0 for every IncCredPL
                                                ' element, so a second IncCredPL writes over the
                                                ' rows filled by the first one.
                                                Dim rowcount As Integer = 0
                                                If xNode.ChildNodes(Me_xNodeInd1).HasChildNodes Then
                                                    For Me_xNodeInd As Integer = 0 To xNode.ChildNodes(Me_xNodeInd1).ChildNodes.Count - 1
                                                        Select Case xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).Name.Replace(strVar, "")
                                                            Case "FirmShareInc"
                                                                sprSchBP_Sheet1.Cells(12, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "AOPBOISharInc"
                                                                sprSchBP_Sheet1.Cells(13, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            ' Repeating detail entries. Each OtherExmptIncDtls
                                                            ' element fills one row of sprBP1_Sheet1: the name
                                                            ' in column 0 and the amount in column 1. For
                                                            ' example, three such elements fill rows 0, 1 and 2.
                                                            Case "OtherExmptIncDtls"
                                                                If xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).HasChildNodes Then
                                                                    Dim subNode As XmlNode
                                                                    subNode = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd)
                                                                    ' The name and amount children can come in any order
                                                                    ' within an entry, because both use the same
                                                                    ' rowcount until the entry is done.
                                                                    For subdtlNodeInd As Integer = 0 To subNode.ChildNodes.Count - 1
                                                                        Select Case subNode.ChildNodes(subdtlNodeInd).Name.Replace(strVar, "")
                                                                            Case "OperatingRevenueName"
                                                                                sprBP1_Sheet1.Cells(rowcount, 0).Text = subNode.ChildNodes(subdtlNodeInd).InnerText
                                                                            Case "OperatingRevenueAmt"
                                                                                sprBP1_Sheet1.Cells(rowcount, 1).Text = subNode.ChildNodes(subdtlNodeInd).InnerText
                                                                        End Select
                                                                    Next
                                                                    ' Advances to the next grid row only after an entry
                                                                    ' that has children. An empty OtherExmptIncDtls
                                                                    ' element uses no row.
                                                                    rowcount += 1
                                                                End If
                                                            ' Totals for exempt income go to rows 14 and 15 of
                                                            ' the main grid, not to the detail grid above.
                                                            Case "OthExempInc"
                                                                sprSchBP_Sheet1.Cells(14, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "TotExempIncPL"
                                                                sprSchBP_Sheet1.Cells(15, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalancePLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(16, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            ' Mirrors the credited-income group above, with the
                                            ' same six head names, but writes rows 17 to 22 for
                                            ' expenses debited to profit and loss.
                                            Case "ExpDebToPLOthHeadDtls"
                                                If xNode.ChildNodes(Me_xNodeInd1).HasChildNodes Then
                                                    For Me_xNodeInd As Integer = 0 To xNode.ChildNodes(Me_xNodeInd1).ChildNodes.Count - 1
                                                        Select Case xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).Name.Replace(strVar, "")
                                                            Case "Salary"
                                                                sprSchBP_Sheet1.Cells(17, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(18, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(19, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(20, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "Us115BBF"
                                                                sprSchBP_Sheet1.Cells(21, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "Us115BBG"
                                                                sprSchBP_Sheet1.Cells(22, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "ExpDebToPLExemptInc"
                                                sprSchBP_Sheet1.Cells(23, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "TotExpDebPL"
                                                sprSchBP_Sheet1.Cells(24, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AdjustedPLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(25, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DepreciationDebPLCosAct"
                                                sprSchBP_Sheet1.Cells(26, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            ' Depreciation allowed under the Act is a nested
                                            ' group. Its three children fill rows 28 to 30, and
                                            ' row 27 is left for the book depreciation handled
                                            ' just above.
                                            Case "DepreciationAllowITAct32"
                                                If xNode.ChildNodes(Me_xNodeInd1).HasChildNodes Then
                                                    For Me_xNodeInd As Integer = 0 To xNode.ChildNodes(Me_xNodeInd1).ChildNodes.Count - 1
                                                        Select Case xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).Name.Replace(strVar, "")
                                                            Case "DepreciationAllowUs32_1_ii"
                                                                sprSchBP_Sheet1.Cells(28, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "DepreciationAllowUs32_1_i"
                                                                sprSchBP_Sheet1.Cells(29, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "TotDeprAllowITAct"
                                                                sprSchBP_Sheet1.Cells(30, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' From here, single-value additions fill consecutive
                                            ' rows 31 to 42. Only the DeemInc* tags in the
                                            ' sprBPSec block below break that run.
                                            Case "AdjustPLAfterDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(31, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AmtDebPLDisallowUs36"
                                                sprSchBP_Sheet1.Cells(32, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AmtDebPLDisallowUs37"
                                                sprSchBP_Sheet1.Cells(33, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AmtDebPLDisallowUs40"
                                                sprSchBP_Sheet1.Cells(34, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AmtDebPLDisallowUs40A"
                                                sprSchBP_Sheet1.Cells(35, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AmtDebPLDisallowUs43B"
                                                sprSchBP_Sheet1.Cells(36, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "InterestDisAllowUs23SMEAct"
                                                sprSchBP_Sheet1.Cells(37, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeemIncUs41"
                                                sprSchBP_Sheet1.Cells(38, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeemIncUs3380HHD80IA"
                                                sprSchBP_Sheet1.Cells(39, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            ' These nine tags are written to column 1, rows 0 to
                                            ' 8, of the separate sprBPSec_Sheet1 grid, not to the
                                            ' main schedule. They also set Value instead of Text,
                                            ' so the grid's own cell type decides how the string
                                            ' is stored.
                                            Case "DeemIncUs32AD"
                                                sprBPSec_Sheet1.Cells(0, 1).Value = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeemIncUs33AB"
                                                sprBPSec_Sheet1.Cells(1, 1).Value = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeemIncUs33ABA"
                                                sprBPSec_Sheet1.Cells(2, 1).Value = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeemIncUs35ABA"
                                                sprBPSec_Sheet1.Cells(3, 1).Value = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeemIncUs35ABB"
                                                sprBPSec_Sheet1.Cells(4, 1).Value = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeemIncUs40A3A"
                                                sprBPSec_Sheet1.Cells(5, 1).Value = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeemIncUs72A"
                                                sprBPSec_Sheet1.Cells(6, 1).Value = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeemIncUs80HHD"
                                                sprBPSec_Sheet1.Cells(7, 1).Value = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeemIncUs80IA"
                                                sprBPSec_Sheet1.Cells(8, 1).Value = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            ' The main-grid numbering goes on at row 40 after the
                                            ' sprBPSec block. Rows 38 and 39 come from the two
                                            ' DeemInc tags written before it.
                                            Case "DeemIncUs43CA"
                                                sprSchBP_Sheet1.Cells(40, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "OthItemDisallowUs28To44DA"
                                                sprSchBP_Sheet1.Cells(41, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AnyOthIncNotInclInExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(42, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            ' These five amounts go to plain text boxes rather
                                            ' than grid cells. Each box shows the raw element text
                                            ' with no formatting.
                                            Case "AnyOthIncNotInclInSalary"
                                                txtBPSalary.Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AnyOthIncNotInclInBonus"
                                                txtBPBonus.Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AnyOthIncNotInclInCommission"
                                                txtBPCommission.Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AnyOthIncNotInclInInterest"
                                                txtBPInterest.Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AnyOthIncNotInclInOthers"
                                                txtBPOther.Text = xNode.ChildNodes(Me_xNodeInd1).InnerText

                                            ' From here, the adjustment and deduction rows run on
                                            ' from 43 to 53. They pick up the numbering after the
                                            ' row 42 written above.
                                            Case "IncProfDecLossAccICDSAdj"
                                                sprSchBP_Sheet1.Cells(43, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "TotAfterAddToPLDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(44, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeductUs32_1_iii"
                                                sprSchBP_Sheet1.Cells(45, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeductUs32_AD"
                                                sprSchBP_Sheet1.Cells(46, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DebPLUs35ExcessAmt"
                                                sprSchBP_Sheet1.Cells(47, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AmtDisallUs40NowAllow"
                                                sprSchBP_Sheet1.Cells(48, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AmtDisallUs43BNowAllow"
                                                sprSchBP_Sheet1.Cells(49, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AnyOthAmtAllDeduct"
                                                sprSchBP_Sheet1.Cells(50, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DecProfIncLossAccICDSAdj"
                                                sprSchBP_Sheet1.Cells(51, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "TotDeductionAmts"
                                                sprSchBP_Sheet1.Cells(52, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "PLAftAdjDedBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(53, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            ' Deemed-profit group. Its children fill rows 55 to
                                            ' 65, and row 54 is never written by this method.
                                            Case "DeemedProfitBusUs"
                                                If xNode.ChildNodes(Me_xNodeInd1).HasChildNodes Then
                                                    For Me_xNodeInd As Integer = 0 To xNode.ChildNodes(Me_xNodeInd1).ChildNodes.Count - 1
                                                        Select Case xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).Name.Replace(strVar, "")
                                                            Case "Section44AD"
                                                                sprSchBP_Sheet1.Cells(55, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "Section44ADA"
                                                                sprSchBP_Sheet1.Cells(56, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "Section44AE"
                                                                sprSchBP_Sheet1.Cells(57, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "Section44B"
                                                                sprSchBP_Sheet1.Cells(58, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "Section44BB"
                                                                sprSchBP_Sheet1.Cells(59, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "Section44BBA"
                                                                sprSchBP_Sheet1.Cells(60, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "Section44BBB"
                                                                sprSchBP_Sheet1.Cells(61, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "Section44D"
                                                                sprSchBP_Sheet1.Cells(62, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "Section44DA"
                                                                sprSchBP_Sheet1.Cells(63, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "FirstSchTAct"
                                                                sprSchBP_Sheet1.Cells(64, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "TotDeemedProfitBusUs"
                                                                sprSchBP_Sheet1.Cells(65, j).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Last two rows of the non-speculative section, rows
                                            ' 66 and 67. The next section starts at row 69.
                                            Case "NetPLAftAdjBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(66, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "NetPLBusOthThanSpec7A7B7C"
                                                sprSchBP_Sheet1.Cells(67, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Speculative business section. Its four tags fill rows 69 to 72 of column
                        ' j.
                        Case "SpecBusinessInc"
                            If xNode.HasChildNodes Then
                                For Me_xNodeInd1 As Integer = 0 To xNode.ChildNodes.Count - 1
                                    If Not xNode.ChildNodes(Me_xNodeInd1) Is Nothing Then
                                        Select Case xNode.ChildNodes(Me_xNodeInd1).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecBus"
                                                sprSchBP_Sheet1.Cells(69, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AdditionUs28to44DA"
                                                sprSchBP_Sheet1.Cells(70, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeductUs28to44DA"
                                                sprSchBP_Sheet1.Cells(71, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AdjustedPLFrmSpecuBus"
                                                sprSchBP_Sheet1.Cells(72, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Specified business section. Its tags fill rows 74 to 79, plus 81 or 83
                        ' for the sub-section detail. Row 80 is filled by IncChrgUnHdProftGain
                        ' further down.
                        Case "SpecifiedBusinessInc"
                            If xNode.HasChildNodes Then
                                For Me_xNodeInd1 As Integer = 0 To xNode.ChildNodes.Count - 1
                                    If Not xNode.ChildNodes(Me_xNodeInd1) Is Nothing Then
                                        Select Case xNode.ChildNodes(Me_xNodeInd1).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(74, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "AddSec28to44DA"
                                                sprSchBP_Sheet1.Cells(75, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DedSec28to44DAOTDedSec35AD"
                                                sprSchBP_Sheet1.Cells(76, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "ProfitLossSpecifiedBusiness"
                                                sprSchBP_Sheet1.Cells(77, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "DeductionUs35AD"
                                                sprSchBP_Sheet1.Cells(78, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "PLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(79, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            ' Walks the detail element's own children. Each
                                            ' DedUs35ADSubSec5 child writes the detail element's
                                            ' whole InnerText into row 81 if that cell is empty.
                                            ' Otherwise it goes into row 83 if that cell is empty,
                                            ' and it is dropped if both are filled.
                                            Case "DedUs35ADSubSec5Dtls"
                                                Dim xNodeFirm As XmlNode
                                                xNodeFirm = xNode.ChildNodes(Me_xNodeInd1)
                                                For InnerxNodeInd As Integer = 0 To xNodeFirm.ChildNodes.Count - 1
                                                    Select Case xNodeFirm.ChildNodes(InnerxNodeInd).Name.Replace(strVar, "")
                                                        Case "DedUs35ADSubSec5"
                                                            If sprSchBP_Sheet1.Cells(81, j).Text = "" Then
                                                                sprSchBP_Sheet1.Cells(81, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                                            Else
                                                                If sprSchBP_Sheet1.Cells(81, j).Text = "" Then
                                                                    sprSchBP_Sheet1.Cells(81, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                                                Else

                                                                    If sprSchBP_Sheet1.Cells(83, j).Text = "" Then
                                                                        sprSchBP_Sheet1.Cells(83, j).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                                                    End If
                                                                End If
                                                            End If
                                                    End Select
                                                Next
                                        End Select
                                    End If
                                Next
                            End If
                        ' Total chargeable business income goes to row 80 and is also copied into
                        ' txtNetTotalFromBP.
                        Case "IncChrgUnHdProftGain"
                            sprSchBP_Sheet1.Cells(80, j).Text = xNode.InnerText

                            ' Val reads the number at the start of the cell's Value and returns 0
                            ' if there is none. For example, a cell holding "12345" gives 12345,
                            ' and that Double is turned back into text for the box. The cell must
                            ' be written first, on the line above, for Val to see the new value.
                            txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(80, j).Value)
                        ' Set-off of the current year's business loss goes to sprBPSetOff_Sheet1.
                        ' Rows 3 to 7 are used. Column 3 holds the loss set off, column 2 the
                        ' income of the year, and column 4 the income left after set-off.
                        Case "BusSetoffCurrYr"
                            If xNode.HasChildNodes Then
                                For Me_xNodeInd1 As Integer = 0 To xNode.ChildNodes.Count - 1
                                    If Not xNode.ChildNodes(Me_xNodeInd1) Is Nothing Then
                                        Select Case xNode.ChildNodes(Me_xNodeInd1).Name.Replace(strVar, "")
                                            ' The overall loss set off is a single value in row 3,
                                            ' column 3. The per-income rows follow.
                                            Case "LossSetOffOnBusLoss"
                                                sprBPSetOff_Sheet1.Cells(3, 3).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            ' Speculative income fills row 4 across columns 2, 3
                                            ' and 4. SpecifiedInc below uses the same three child
                                            ' names for row 5.
                                            Case "SpeculativeInc"
                                                If xNode.ChildNodes(Me_xNodeInd1).HasChildNodes Then
                                                    For Me_xNodeInd As Integer = 0 To xNode.ChildNodes(Me_xNodeInd1).ChildNodes.Count - 1
                                                        Select Case xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(4, 2).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(4, 3).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(4, 4).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "SpecifiedInc"
                                                If xNode.ChildNodes(Me_xNodeInd1).HasChildNodes Then
                                                    For Me_xNodeInd As Integer = 0 To xNode.ChildNodes(Me_xNodeInd1).ChildNodes.Count - 1
                                                        Select Case xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(5, 2).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(5, 3).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(5, 4).Text = xNode.ChildNodes(Me_xNodeInd1).ChildNodes(Me_xNodeInd).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Total loss set off and loss still remaining take
                                            ' rows 6 and 7 of column 3. Columns 2 and 4 stay as
                                            ' they were.
                                            Case "TotLossSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(6, 3).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                            Case "LossRemainSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(7, 3).Text = xNode.ChildNodes(Me_xNodeInd1).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' Called directly, with a throwaway sender and empty EventArgs, once all controls are
        ' filled. Any logic in that handler therefore sees the imported values, and it must not
        ' depend on the sender argument. It is not reached when the root element is missing,
        ' because of the early Return.
        btnBP1_Click(New Object, New System.EventArgs)
    End Sub
End Class
