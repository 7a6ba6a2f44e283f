' Loads a short-term capital gain schedule from an XML return document into this form's
' spreadsheet grids and text boxes. A single routine finds the schedule's root element and walks
' its direct children. It strips the namespace prefix from each child's name and matches the
' result against known field names. Single-valued fields go to fixed rows of sprSTCG_Sheet1.
' Repeating entries go one per row into sprSTCG1 and sprSTCG2, and equity fund detail blocks move
' one column to the right each. Once every child has been read, the change handlers of the two row
' grids are called directly so they run over the newly loaded rows.
Imports System.Xml

Partial Public Class frmITR2
    Inherits Form

#Region "Schedule CG"

    ''' <summary>
    ''' strVar is the element prefix. It is joined to RootNodeName to build the XPath, and it is
    ''' removed from every child name before matching, so with strVar "p:" the element "p:TotalSTCG"
    ''' is matched as "TotalSTCG". nsmgr must be able to resolve that prefix for SelectSingleNode to
    ''' evaluate the path. No cell is cleared beforehand, so a field missing from the XML keeps
    ''' whatever the grid already held.
    ''' </summary>
    Private Sub ImportShortTermCapGainFor23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Every single-valued field lands in column 4 of sprSTCG_Sheet1. Only the row changes from
        ' field to field, and FarPoint Cells(row, column) indexes are zero-based.
        Dim col As Integer = 4
        ' rowindex1 is the next free row of sprSTCG1, used for UnutilizedCg entries. rowindex3
        ' does the same job for sprSTCG2 and NRICgDTAA entries. Both start at 0, so imported
        ' entries fill each grid from the top.
        Dim rowindex1 As Short = 0
        Dim rowindex2 As Short = 0
        Dim rowindex3 As Short = 0

        ' ColDTL starts at the same column 4 but moves right once for each EquityMFonSTTDtls block
        ' that has children. Three such blocks therefore fill columns 4, 5 and 6 of rows 14 to 22.
        Dim ColDTL As Integer = col

        Dim node As XmlNode = Nothing
        ' The leading "//" searches the whole document, and only the first matching element is
        ' used. When none matches, the method returns before the grid change handlers at the end
        ' are called.
        node = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        If node Is Nothing Then Exit Sub
        If node.HasChildNodes Then
            Dim cnode As XmlNode
            ' Only direct children of the root are dispatched here. Names with no matching Case
            ' are ignored. If the same name appears twice, the later element overwrites the same
            ' cell, so the last one wins.
            For inode = 0 To node.ChildNodes.Count - 1
                cnode = node.ChildNodes(inode)

                If cnode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar anywhere in the name, not just at
                    ' the start, before the name is compared.
                    Select Case cnode.Name.Replace(strVar, "")
                        Case "SaleofLandBuild"

                            ' Land and building sale fields fill rows 2 to 12 of column 4. Row 5
                            ' is never written here and keeps its existing content.
                            If cnode.HasChildNodes Then

                                Dim cnodeOFSaleofLandBuild As XmlNode

                                For jnode As Integer = 0 To cnode.ChildNodes.Count - 1
                                    cnodeOFSaleofLandBuild = cnode.ChildNodes(jnode)
                                    If cnodeOFSaleofLandBuild IsNot Nothing Then
                                        Select Case cnodeOFSaleofLandBuild.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(2, col).Text = cnodeOFSaleofLandBuild.InnerText
                                            Case "PropertyValuation"
                                                sprSTCG_Sheet1.Cells(3, col).Text = cnodeOFSaleofLandBuild.InnerText
                                            Case "FullConsideration50C"
                                                sprSTCG_Sheet1.Cells(4, col).Text = cnodeOFSaleofLandBuild.InnerText
                                            Case "DeductSec48"

                                                ' The deduction block is read by child name rather
                                                ' than position. Acquisition cost, improvement cost,
                                                ' transfer expenses and total deduction go to rows
                                                ' 6, 7, 8 and 9, so their order in the XML does not
                                                ' matter.
                                                For AnoOFDeductsec48 As Integer = 0 To cnodeOFSaleofLandBuild.ChildNodes.Count - 1
                                                    Select Case cnodeOFSaleofLandBuild.ChildNodes(AnoOFDeductsec48).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(6, col).Text = CStr(IIf(cnodeOFSaleofLandBuild.ChildNodes(AnoOFDeductsec48) Is Nothing, 0, cnodeOFSaleofLandBuild.ChildNodes(AnoOFDeductsec48).InnerText))
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(7, col).Text = CStr(IIf(cnodeOFSaleofLandBuild.ChildNodes(AnoOFDeductsec48) Is Nothing, 0, cnodeOFSaleofLandBuild.ChildNodes(AnoOFDeductsec48).InnerText))
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(8, col).Text = CStr(IIf(cnodeOFSaleofLandBuild.ChildNodes(AnoOFDeductsec48) Is Nothing, 0, cnodeOFSaleofLandBuild.ChildNodes(AnoOFDeductsec48).InnerText))
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(9, col).Text = CStr(IIf(cnodeOFSaleofLandBuild.ChildNodes(AnoOFDeductsec48) Is Nothing, 0, cnodeOFSaleofLandBuild.ChildNodes(AnoOFDeductsec48).InnerText))
                                                    End Select
                                                Next

                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(10, col).Text = cnodeOFSaleofLandBuild.InnerText
                                            Case "ExemptionOrDednUs54"
                                                ' Only the first child's text is taken, so the value
                                                ' of the first nested element lands in row 11 and
                                                ' any later siblings are ignored.
                                                sprSTCG_Sheet1.Cells(11, col).Text = cnodeOFSaleofLandBuild.ChildNodes(0).InnerText
                                            Case "CapgainonAssets"
                                                ' Row 12 takes the whole InnerText of the element,
                                                ' which includes the text of all its descendants
                                                ' joined together.
                                                sprSTCG_Sheet1.Cells(12, col).Text = cnodeOFSaleofLandBuild.InnerText
                                        End Select

                                    End If
                                Next

                            End If

                        ' Equity fund entries may repeat. Each detail block is written to column
                        ' ColDTL and then advances it, so entries stack left to right rather than
                        ' down.
                        Case "EquityMFonSTT"
                            If cnode.HasChildNodes Then
                                Dim cnodeOFSale As XmlNode
                                For f = 0 To cnode.ChildNodes.Count - 1
                                    cnodeOFSale = cnode.ChildNodes(f)
                                    If cnodeOFSale IsNot Nothing Then
                                        Select Case cnodeOFSale.Name.Replace(strVar, "")
                                            Case "MFSectionCode"
                                                ' The two section codes "1A" and "5AD1biip" give the
                                                ' same label in row 13. Any other code leaves that
                                                ' cell untouched.
                                                If cnodeOFSale.InnerText = "1A" Then
                                                    ' The label goes to the column current at the time
                                                    ' the code element is read. For children in the
                                                    ' order code, details, code, details, the labels
                                                    ' land in columns 4 and 5, matching their detail
                                                    ' blocks.
                                                    sprSTCG_Sheet1.Cells(13, ColDTL).Text = "111A (For Others)"
                                                ElseIf cnodeOFSale.InnerText = "5AD1biip" Then
                                                    sprSTCG_Sheet1.Cells(13, ColDTL).Text = "111A (For Others)"
                                                End If
                                            Case "EquityMFonSTTDtls"
                                                If cnodeOFSale.HasChildNodes Then
                                                    Dim cnodeOfSaleVar As XmlNode
                                                    For g = 0 To cnodeOFSale.ChildNodes.Count - 1
                                                        cnodeOfSaleVar = cnodeOFSale.ChildNodes(g)
                                                        Select Case cnodeOfSaleVar.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                ' Detail fields use rows 14 to 22, which is the same
                                                                ' layout as the land block shifted down by 12 rows.
                                                                ' Row 15 is not written.
                                                                sprSTCG_Sheet1.Cells(14, ColDTL).Text = cnodeOfSaleVar.InnerText
                                                            Case "DeductSec48"
                                                                For Anode As Integer = 0 To cnodeOfSaleVar.ChildNodes.Count - 1
                                                                    Select Case cnodeOfSaleVar.ChildNodes(Anode).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprSTCG_Sheet1.Cells(16, ColDTL).Text = CStr(IIf(cnodeOfSaleVar.ChildNodes(Anode) Is Nothing, 0, cnodeOfSaleVar.ChildNodes(Anode).InnerText))
                                                                        Case "ImproveCost"
                                                                            sprSTCG_Sheet1.Cells(17, ColDTL).Text = CStr(IIf(cnodeOfSaleVar.ChildNodes(Anode) Is Nothing, 0, cnodeOfSaleVar.ChildNodes(Anode).InnerText))
                                                                        Case "ExpOnTrans"
                                                                            sprSTCG_Sheet1.Cells(18, ColDTL).Text = CStr(IIf(cnodeOfSaleVar.ChildNodes(Anode) Is Nothing, 0, cnodeOfSaleVar.ChildNodes(Anode).InnerText))
                                                                        Case "TotalDedn"
                                                                            sprSTCG_Sheet1.Cells(19, ColDTL).Text = CStr(IIf(cnodeOfSaleVar.ChildNodes(Anode) Is Nothing, 0, cnodeOfSaleVar.ChildNodes(Anode).InnerText))
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprSTCG_Sheet1.Cells(20, ColDTL).Text = cnodeOfSaleVar.InnerText
                                                            Case "LossSec94of7Or94of8"
                                                                ' Both this loss field and the gain field below take
                                                                ' only the first child's text, unlike the same names
                                                                ' in the other asset blocks, which read the whole
                                                                ' InnerText.
                                                                sprSTCG_Sheet1.Cells(21, ColDTL).Text = cnodeOfSaleVar.ChildNodes(0).InnerText
                                                            Case "CapgainonAssets"
                                                                sprSTCG_Sheet1.Cells(22, ColDTL).Text = cnodeOfSaleVar.ChildNodes(0).InnerText
                                                        End Select
                                                    Next
                                                    ' The column advances only after a detail block that
                                                    ' has children. An empty block does not consume a
                                                    ' column.
                                                    ColDTL = ColDTL + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        Case "NRITransacSec48Dtl"
                            ' These two values are mapped by position, not by name. The first
                            ' child goes to row 24 and the second to row 25, whatever the children
                            ' are called.
                            sprSTCG_Sheet1.Cells(24, col).Text = CStr(IIf(cnode.ChildNodes(0) Is Nothing, 0, cnode.ChildNodes(0).InnerText))
                            sprSTCG_Sheet1.Cells(25, col).Text = CStr(IIf(cnode.ChildNodes(1) Is Nothing, 0, cnode.ChildNodes(1).InnerText))
                        ' This block and the other-assets block below share one field layout. Here
                        ' it occupies rows 28 to 40; the other-assets block uses the same fields
                        ' 15 rows lower, 43 to 55. A change to one layout usually needs the
                        ' matching change in the other.
                        Case "NRISecur115AD"
                            If cnode.HasChildNodes Then
                                Dim cnodeOFNRISecur115AD As XmlNode
                                For a As Integer = 0 To cnode.ChildNodes.Count - 1
                                    cnodeOFNRISecur115AD = cnode.ChildNodes(a)
                                    If cnodeOFNRISecur115AD IsNot Nothing Then
                                        Select Case cnodeOFNRISecur115AD.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprSTCG_Sheet1.Cells(28, col).Text = cnodeOFNRISecur115AD.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(29, col).Text = cnodeOFNRISecur115AD.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(30, col).Text = cnodeOFNRISecur115AD.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(31, col).Text = cnodeOFNRISecur115AD.InnerText
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(32, col).Text = cnodeOFNRISecur115AD.InnerText
                                            Case "DeductSec48"
                                                ' Deduction children are matched by name to rows 34
                                                ' to 37. Row 33 sits between the full consideration
                                                ' and these rows and is not written.
                                                For AnodeOFDeductSec48 As Integer = 0 To cnodeOFNRISecur115AD.ChildNodes.Count - 1
                                                    Select Case cnodeOFNRISecur115AD.ChildNodes(AnodeOFDeductSec48).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(34, col).Text = CStr(IIf(cnodeOFNRISecur115AD.ChildNodes(AnodeOFDeductSec48) Is Nothing, 0, cnodeOFNRISecur115AD.ChildNodes(AnodeOFDeductSec48).InnerText))
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(35, col).Text = CStr(IIf(cnodeOFNRISecur115AD.ChildNodes(AnodeOFDeductSec48) Is Nothing, 0, cnodeOFNRISecur115AD.ChildNodes(AnodeOFDeductSec48).InnerText))
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(36, col).Text = CStr(IIf(cnodeOFNRISecur115AD.ChildNodes(AnodeOFDeductSec48) Is Nothing, 0, cnodeOFNRISecur115AD.ChildNodes(AnodeOFDeductSec48).InnerText))
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(37, col).Text = CStr(IIf(cnodeOFNRISecur115AD.ChildNodes(AnodeOFDeductSec48) Is Nothing, 0, cnodeOFNRISecur115AD.ChildNodes(AnodeOFDeductSec48).InnerText))
                                                    End Select

                                                Next
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(38, col).Text = cnodeOFNRISecur115AD.InnerText
                                            Case "LossSec94of7Or94of8"
                                                ' InnerText concatenates all descendant text, so a
                                                ' nested loss element is stored here as one combined
                                                ' string.
                                                sprSTCG_Sheet1.Cells(39, col).Text = cnodeOFNRISecur115AD.InnerText
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(40, col).Text = cnodeOFNRISecur115AD.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Same field set as the block above, offset by 15 rows. For example,
                        ' FullConsideration goes to row 47 here against row 32 above.
                        Case "SaleOnOtherAssets"
                            If cnode.HasChildNodes Then
                                Dim cnodeOFSaleOnOtherAssets As XmlNode
                                For d As Integer = 0 To cnode.ChildNodes.Count - 1
                                    cnodeOFSaleOnOtherAssets = cnode.ChildNodes(d)
                                    If cnodeOFSaleOnOtherAssets IsNot Nothing Then
                                        Select Case cnodeOFSaleOnOtherAssets.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprSTCG_Sheet1.Cells(43, col).Text = cnodeOFSaleOnOtherAssets.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(44, col).Text = cnodeOFSaleOnOtherAssets.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(45, col).Text = cnodeOFSaleOnOtherAssets.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(46, col).Text = cnodeOFSaleOnOtherAssets.InnerText
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(47, col).Text = cnodeOFSaleOnOtherAssets.InnerText
                                            Case "DeductSec48"
                                                ' Deduction children go to rows 49 to 52 by name.
                                                ' Row 48 is not written.
                                                For ImpDeducSec48 As Integer = 0 To cnodeOFSaleOnOtherAssets.ChildNodes.Count - 1
                                                    Select Case cnodeOFSaleOnOtherAssets.ChildNodes(ImpDeducSec48).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(49, col).Text = CStr(IIf(cnodeOFSaleOnOtherAssets.ChildNodes(ImpDeducSec48) Is Nothing, 0, cnodeOFSaleOnOtherAssets.ChildNodes(ImpDeducSec48).InnerText))
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(50, col).Text = CStr(IIf(cnodeOFSaleOnOtherAssets.ChildNodes(ImpDeducSec48) Is Nothing, 0, cnodeOFSaleOnOtherAssets.ChildNodes(ImpDeducSec48).InnerText))
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(51, col).Text = CStr(IIf(cnodeOFSaleOnOtherAssets.ChildNodes(ImpDeducSec48) Is Nothing, 0, cnodeOFSaleOnOtherAssets.ChildNodes(ImpDeducSec48).InnerText))
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(52, col).Text = CStr(IIf(cnodeOFSaleOnOtherAssets.ChildNodes(ImpDeducSec48) Is Nothing, 0, cnodeOFSaleOnOtherAssets.ChildNodes(ImpDeducSec48).InnerText))
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(53, col).Text = cnodeOFSaleOnOtherAssets.InnerText
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(54, col).Text = cnodeOFSaleOnOtherAssets.InnerText
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(55, col).Text = cnodeOFSaleOnOtherAssets.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "UnutilizedStcgFlag"
                            ' The flag is copied as raw text into row 56, with no translation of
                            ' its value.
                            sprSTCG_Sheet1.Cells(56, col).Text = cnode.InnerText
                        Case "UnutilizedCg"
                            ' Each child of UnutilizedCg is one entry and fills one row of
                            ' sprSTCG1 across columns 0 to 4.
                            If cnode.HasChildNodes Then
                                Dim cnodeOFUnutilizeCg As XmlNode
                                For icnodeOFUnutilizeCg = 0 To cnode.ChildNodes.Count - 1
                                    cnodeOFUnutilizeCg = cnode.ChildNodes(icnodeOFUnutilizeCg)
                                    ' Inside an entry, fields are matched by name, so their order
                                    ' does not matter. Names that are not listed are skipped.
                                    For nodeOFUnutilizeCg = 0 To cnodeOFUnutilizeCg.ChildNodes.Count - 1
                                        Select Case cnodeOFUnutilizeCg.ChildNodes(nodeOFUnutilizeCg).Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                sprSTCG1_Sheet1.Cells(rowindex1, 0).Text = cnodeOFUnutilizeCg.ChildNodes(nodeOFUnutilizeCg).InnerText
                                            Case "SectionClmd"
                                                sprSTCG1_Sheet1.Cells(rowindex1, 1).Text = cnodeOFUnutilizeCg.ChildNodes(nodeOFUnutilizeCg).InnerText
                                            Case "YrInWhichAssetAcq"
                                                sprSTCG1_Sheet1.Cells(rowindex1, 2).Text = cnodeOFUnutilizeCg.ChildNodes(nodeOFUnutilizeCg).InnerText
                                            Case "AmtUtilized"
                                                ' Both amount columns are stored as numbers through
                                                ' Val rather than as text, so arithmetic on the grid
                                                ' sees numbers. Val reads the leading numeric part,
                                                ' so "1500" becomes 1500 and non-numeric text
                                                ' becomes 0.
                                                sprSTCG1_Sheet1.Cells(rowindex1, 3).Value = Val(cnodeOFUnutilizeCg.ChildNodes(nodeOFUnutilizeCg).InnerText)
                                            Case "AmtUnutilized"
                                                sprSTCG1_Sheet1.Cells(rowindex1, 4).Value = Val(cnodeOFUnutilizeCg.ChildNodes(nodeOFUnutilizeCg).InnerText)
                                        End Select
                                    Next
                                    ' The row advances once per entry even when the entry has no
                                    ' recognised fields, so every entry occupies its own row.
                                    rowindex1 += 1
                                Next
                            End If

                        Case "AmtDeemedStcg"
                            ' Rows 58 and 59 hold the deemed gain amount and its total. Both are
                            ' copied as text.
                            sprSTCG_Sheet1.Cells(58, col).Text = cnode.InnerText
                        Case "TotalAmtDeemedStcg"
                            sprSTCG_Sheet1.Cells(59, col).Text = cnode.InnerText
                        'Part BX (i) - STCG eligible for special rates as per IDTAA (See Note (i) below)
                        Case "NRICgDTAA"
                            ' Each child is one treaty entry and fills one row of sprSTCG2 across
                            ' columns 0 to 9. Fields are matched by name within the entry.
                            If cnode.HasChildNodes Then
                                Dim cnodeOFNRICgDTAA As XmlNode
                                For idx As Integer = 0 To cnode.ChildNodes.Count - 1
                                    cnodeOFNRICgDTAA = cnode.ChildNodes(idx)
                                    For chnodeOFNRICgDTAA = 0 To cnodeOFNRICgDTAA.ChildNodes.Count - 1
                                        Select Case cnodeOFNRICgDTAA.ChildNodes(chnodeOFNRICgDTAA).Name.Replace(strVar, "")
                                            Case "DTAAamt"
                                                sprSTCG2_Sheet1.Cells(rowindex3, 0).Text = cnodeOFNRICgDTAA.ChildNodes(chnodeOFNRICgDTAA).InnerText
                                            Case "ItemNoincl"
                                                sprSTCG2_Sheet1.Cells(rowindex3, 1).Text = cnodeOFNRICgDTAA.ChildNodes(chnodeOFNRICgDTAA).InnerText
                                            Case "CountryName"
                                                sprSTCG2_Sheet1.Cells(rowindex3, 2).Text = cnodeOFNRICgDTAA.ChildNodes(chnodeOFNRICgDTAA).InnerText
                                            Case "CountryCode"
                                                sprSTCG2_Sheet1.Cells(rowindex3, 3).Text = cnodeOFNRICgDTAA.ChildNodes(chnodeOFNRICgDTAA).InnerText
                                            Case "DTAAarticle"
                                                sprSTCG2_Sheet1.Cells(rowindex3, 4).Text = cnodeOFNRICgDTAA.ChildNodes(chnodeOFNRICgDTAA).InnerText
                                            Case "RateAsPerTreaty"
                                                sprSTCG2_Sheet1.Cells(rowindex3, 5).Text = cnodeOFNRICgDTAA.ChildNodes(chnodeOFNRICgDTAA).InnerText
                                            Case "TaxRescertifiedFlag"
                                                ' "Y" is shown as "Yes". Every other value,
                                                ' including an empty element, is shown as "N".
                                                sprSTCG2_Sheet1.Cells(rowindex3, 6).Text = IIf(cnodeOFNRICgDTAA.ChildNodes(chnodeOFNRICgDTAA).InnerText = "Y", "Yes", "N")
                                            Case "SecITAct"
                                                sprSTCG2_Sheet1.Cells(rowindex3, 7).Text = cnodeOFNRICgDTAA.ChildNodes(chnodeOFNRICgDTAA).InnerText
                                            Case "RateAsPerITAct"
                                                sprSTCG2_Sheet1.Cells(rowindex3, 8).Text = cnodeOFNRICgDTAA.ChildNodes(chnodeOFNRICgDTAA).InnerText
                                            Case "ApplicableRate"
                                                sprSTCG2_Sheet1.Cells(rowindex3, 9).Text = cnodeOFNRICgDTAA.ChildNodes(chnodeOFNRICgDTAA).InnerText
                                        End Select
                                    Next
                                    ' The row counter advances per entry, so entry n of the XML
                                    ' lands on zero-based row n of sprSTCG2.
                                    rowindex3 += 1
                                Next
                            End If
                        Case "TotalAmtNotTaxUsDTAAStcg"
                            ' This total goes to row 60 of the main grid. The next two totals go
                            ' to standalone text boxes, not to the grid.
                            sprSTCG_Sheet1.Cells(60, col).Text = cnode.InnerText
                        Case "TotalAmtTaxUsDTAAStcg"
                            ' The text is copied unchanged into the special-rate box, with no
                            ' numeric conversion.
                            txtSTCGSpecialRateIndiaDTAA.Text = cnode.InnerText
                        Case "TotalSTCG"
                            ' The overall total is taken from the XML as is, not recomputed from
                            ' the grid rows filled above.
                            txtTotalSTCG.Text = cnode.InnerText
                    End Select
                End If
            Next
        End If

        ' The handlers are called directly with a throwaway sender and a change event for row 0,
        ' column 0 of a new SpreadView wrapping each grid. This runs their edit logic once over
        ' all imported rows. sprSTCG1 is handled first, then sprSTCG2.
        sprSTCG1_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSTCG1), 0, 0))
        sprSTCG2_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSTCG2), 0, 0))

    End Sub

#End Region

End Class
