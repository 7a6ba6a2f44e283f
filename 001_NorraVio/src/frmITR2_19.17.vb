' Reads one return section from a loaded XmlDocument and copies its values into several
' spreadsheet grids and two text boxes on the form. The single routine finds the section's root
' element by name. It walks the children and matches each element name after stripping the
' caller's prefix, then writes the element text into fixed cells. The land sheet grows a column
' per property and the buyer sheet grows a row per buyer. Once the walk ends, it calls the change
' handlers of two grids directly so their logic runs over the imported rows.
Imports System.Xml
Imports System.Math
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the STCG grids from the element named RootNodeName. strVar is the prefix placed before
    ''' every element name, used both in the XPath and when stripping names for matching, and nsmgr
    ''' must resolve that prefix. Nothing is cleared first: cells whose elements are absent keep
    ''' their earlier contents, and matching cells are overwritten.
    ''' </summary>
    Private Sub ImportSTCGFor23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' rOw stays at 4 for the whole call, so every single-value sprSTCG_Sheet1 entry lands in
        ' column 4. Cnt and intSPR2 are the next row to write in sprSTCG1 and sprSTCG2; both start
        ' at 0 on each call, so a second import overwrites from the top.
        Dim rOw As Integer = 4, Cnt As Int16 = 0, intI As Int16 = 0, intSPR2 As Int16 = 0
        ' The leading "//" finds the first matching element at any depth. If it is absent, the sub
        ' returns here, before the change handlers at the end are called.
        Dim XNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XNode Is Nothing Then Exit Sub
        If XNode.HasChildNodes Then
            Dim XNode1 As XmlNode
            For intNode = 0 To XNode.ChildNodes.Count - 1
                XNode1 = XNode.ChildNodes(intNode)
                If Not XNode1 Is Nothing Then
                    ' Removing strVar from the name lets the Case labels match plain element
                    ' names. For example, with a prefix of "p:", "p:TotalSTCG" becomes
                    ' "TotalSTCG". Elements whose stripped name matches no label are ignored.
                    Select Case XNode1.Name.Replace(strVar, "")
                        ' Each child of SaleofLandBuild is one property, and it gets its own
                        ' column in sprSTCGLand_Sheet1 at index intNode1 + 4. Rows 2 to 12 hold
                        ' the property values, with row 5 skipped.
                        Case "SaleofLandBuild"
                            If XNode1.HasChildNodes Then
                                Dim XNode2 As XmlNode
                                For intNode1 = 0 To XNode1.ChildNodes.Count - 1
                                    XNode2 = XNode1.ChildNodes(intNode1)
                                    ' Grows the sheet one column at a time, only when the target
                                    ' column does not yet exist. Example: with ColumnCount 5, the
                                    ' second property (intNode1 = 1) targets column 5, and 5 >= 5
                                    ' raises ColumnCount to 6. SprLandWidth is called after each
                                    ' growth so the new column is handled the same way as the
                                    ' existing ones.
                                    If intNode1 + 4 >= sprSTCGLand_Sheet1.ColumnCount Then
                                        sprSTCGLand_Sheet1.ColumnCount += 1
                                        Call SprLandWidth(sprSTCGLand_Sheet1)
                                    End If
                                    If Not XNode2 Is Nothing Then
                                        For intNode2 As Int16 = 0 To XNode2.ChildNodes.Count - 1
                                            Select Case XNode2.ChildNodes(intNode2).Name.Replace(strVar, "")
                                                Case "FullConsideration"
                                                    sprSTCGLand_Sheet1.Cells(2, intNode1 + 4).Text = XNode2.ChildNodes(intNode2).InnerText
                                                Case "PropertyValuation"
                                                    sprSTCGLand_Sheet1.Cells(3, intNode1 + 4).Text = XNode2.ChildNodes(intNode2).InnerText
                                                Case "FullConsideration50C"
                                                    sprSTCGLand_Sheet1.Cells(4, intNode1 + 4).Text = XNode2.ChildNodes(intNode2).InnerText
                                                Case "AquisitCost"
                                                    sprSTCGLand_Sheet1.Cells(6, intNode1 + 4).Text = XNode2.ChildNodes(intNode2).InnerText
                                                Case "ImproveCost"
                                                    sprSTCGLand_Sheet1.Cells(7, intNode1 + 4).Text = XNode2.ChildNodes(intNode2).InnerText
                                                Case "ExpOnTrans"
                                                    sprSTCGLand_Sheet1.Cells(8, intNode1 + 4).Text = XNode2.ChildNodes(intNode2).InnerText
                                                Case "TotalDedn"
                                                    sprSTCGLand_Sheet1.Cells(9, intNode1 + 4).Text = XNode2.ChildNodes(intNode2).InnerText
                                                Case "Balance"
                                                    sprSTCGLand_Sheet1.Cells(10, intNode1 + 4).Text = XNode2.ChildNodes(intNode2).InnerText
                                                Case "DeductionUs54B"
                                                    sprSTCGLand_Sheet1.Cells(11, intNode1 + 4).Text = XNode2.ChildNodes(intNode2).InnerText
                                                Case "STCGonImmvblPrprty"
                                                    sprSTCGLand_Sheet1.Cells(12, intNode1 + 4).Text = XNode2.ChildNodes(intNode2).InnerText
                                                Case "TrnsfImmblPrprty"
                                                    Dim XNode3 As XmlNode = XNode2.ChildNodes(intNode2)
                                                    ' Buyer rows are appended after the rows already
                                                    ' filled, starting from NonEmptyRowCount. A negative
                                                    ' count is treated as 0. The start is read again for
                                                    ' each TrnsfImmblPrprty element, so buyers from
                                                    ' earlier properties in this import are counted too.
                                                    Dim Counter3 As Int16 = sprSTCGBuyer_Sheet1.NonEmptyRowCount
                                                    If Counter3 < 0 Then Counter3 = 0
                                                    For intNode3 As Int16 = 0 To XNode3.ChildNodes.Count - 1
                                                        Select Case XNode3.ChildNodes(intNode3).Name.Replace(strVar, "")
                                                            ' Each TrnsfImmblPrprtyDtls element becomes one
                                                            ' buyer row.
                                                            Case "TrnsfImmblPrprtyDtls"
                                                                ' Keeps at least one spare row beyond the row being
                                                                ' written. Example: with RowCount 3 and Counter3 2,
                                                                ' 2 >= 2 raises RowCount to 4 before row 2 is
                                                                ' filled.
                                                                If Counter3 >= sprSTCGBuyer_Sheet1.RowCount - 1 Then sprSTCGBuyer_Sheet1.RowCount += 1
                                                                Dim XNode4 As XmlNode = XNode3.ChildNodes(intNode3)
                                                                ' Column 0 stores the 1-based position of the
                                                                ' property, linking the buyer to its land column.
                                                                ' For example, the second property (intNode1 = 1)
                                                                ' writes 2 here, and its values sit in land column
                                                                ' 5.
                                                                sprSTCGBuyer_Sheet1.Cells(Counter3, 0).Value = intNode1 + 1
                                                                For intNode4 = 0 To XNode4.ChildNodes.Count - 1
                                                                    Select Case XNode4.ChildNodes(intNode4).Name.Replace(strVar, "")
                                                                        Case "NameOfBuyer"
                                                                            ' Columns 1 to 6 take the buyer details by element
                                                                            ' name. PAN is written through Text and the other
                                                                            ' fields through Value.
                                                                            sprSTCGBuyer_Sheet1.Cells(Counter3, 1).Value = XNode4.ChildNodes(intNode4).InnerText
                                                                        Case "PANofBuyer"
                                                                            sprSTCGBuyer_Sheet1.Cells(Counter3, 2).Text = XNode4.ChildNodes(intNode4).InnerText
                                                                        Case "PercentageShare"
                                                                            sprSTCGBuyer_Sheet1.Cells(Counter3, 3).Value = XNode4.ChildNodes(intNode4).InnerText
                                                                        Case "Amount"
                                                                            sprSTCGBuyer_Sheet1.Cells(Counter3, 4).Value = XNode4.ChildNodes(intNode4).InnerText
                                                                        Case "AddressOfProperty"
                                                                            sprSTCGBuyer_Sheet1.Cells(Counter3, 5).Value = XNode4.ChildNodes(intNode4).InnerText
                                                                        Case "PinCode"
                                                                            sprSTCGBuyer_Sheet1.Cells(Counter3, 6).Value = XNode4.ChildNodes(intNode4).InnerText
                                                                    End Select
                                                                Next
                                                                ' Moves to the next buyer row only after a details
                                                                ' element. Other children of TrnsfImmblPrprty do not
                                                                ' use up a row.
                                                                Counter3 += 1
                                                        End Select
                                                    Next
                                            End Select
                                        Next
                                    End If
                                Next
                            End If
                        ' EquityMFonSTT values go to sprSTCG_Sheet1 column 4, rows 0 to 9, with
                        ' row 2 not written.
                        Case "EquityMFonSTT"
                            If XNode1.HasChildNodes Then
                                Dim XNode2 As XmlNode
                                For intNode1 = 0 To XNode1.ChildNodes.Count - 1
                                    XNode2 = XNode1.ChildNodes(intNode1)
                                    If Not XNode2 Is Nothing Then
                                        Select Case XNode2.Name.Replace(strVar, "")
                                            Case "MFSectionCode"
                                                ' Both accepted section codes produce the same label
                                                ' in row 0. Any other code leaves that cell as it
                                                ' was.
                                                If XNode2.InnerText = "1A" Then
                                                    sprSTCG_Sheet1.Cells(0, 4).Text = "111A (For Others)"
                                                ElseIf XNode2.InnerText = "5AD1biip" Then
                                                    sprSTCG_Sheet1.Cells(0, 4).Text = "111A (For Others)"
                                                End If
                                            ' When several EquityMFonSTTDtls elements are present,
                                            ' each one overwrites the same cells, so the last one
                                            ' wins.
                                            Case "EquityMFonSTTDtls"
                                                If XNode2.HasChildNodes Then
                                                    Dim XNode3 As XmlNode
                                                    For intNode2 = 0 To XNode2.ChildNodes.Count - 1
                                                        XNode3 = XNode2.ChildNodes(intNode2)
                                                        Select Case XNode3.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                sprSTCG_Sheet1.Cells(1, 4).Text = XNode3.InnerText
                                                            Case "DeductSec48"
                                                                For intNode3 = 0 To XNode3.ChildNodes.Count - 1
                                                                    Select Case XNode3.ChildNodes(intNode3).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            ' IIf returns an Object holding either 0 or the
                                                                            ' element text, and that value is assigned to the
                                                                            ' cell's Text.
                                                                            sprSTCG_Sheet1.Cells(3, 4).Text = IIf(XNode3.ChildNodes(intNode3) Is Nothing, 0, XNode3.ChildNodes(intNode3).InnerText)
                                                                        Case "ImproveCost"
                                                                            sprSTCG_Sheet1.Cells(4, 4).Text = IIf(XNode3.ChildNodes(intNode3) Is Nothing, 0, XNode3.ChildNodes(intNode3).InnerText)
                                                                        Case "ExpOnTrans"
                                                                            sprSTCG_Sheet1.Cells(5, 4).Text = IIf(XNode3.ChildNodes(intNode3) Is Nothing, 0, XNode3.ChildNodes(intNode3).InnerText)
                                                                        Case "TotalDedn"
                                                                            sprSTCG_Sheet1.Cells(6, 4).Text = IIf(XNode3.ChildNodes(intNode3) Is Nothing, 0, XNode3.ChildNodes(intNode3).InnerText)
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprSTCG_Sheet1.Cells(7, 4).Text = XNode3.InnerText
                                                            Case "LossSec94of7Or94of8"
                                                                ' Only the first child's text is taken for this
                                                                ' entry. Any further children are ignored.
                                                                sprSTCG_Sheet1.Cells(8, 4).Text = XNode3.ChildNodes(0).InnerText
                                                            Case "CapgainonAssets"
                                                                sprSTCG_Sheet1.Cells(9, 4).Text = XNode3.ChildNodes(0).InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next
                            End If

                        ' The first and second children are read by position, not by name, into
                        ' rows 11 and 12.
                        Case "NRITransacSec48Dtl"
                            sprSTCG_Sheet1.Cells(11, rOw).Text = IIf(XNode1.ChildNodes(0) Is Nothing, 0, XNode1.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(12, rOw).Text = IIf(XNode1.ChildNodes(1) Is Nothing, 0, XNode1.ChildNodes(1).InnerText)
                        ' Rows 15 to 27 (row 20 skipped) mirror the layout used by
                        ' SaleOnOtherAssets at rows 30 to 42. Each value is mapped by element
                        ' name, and the DeductSec48 sub-values go to rows 21 to 24.
                        Case "NRISecur115AD"
                            If XNode1.HasChildNodes Then
                                Dim XNode2 As XmlNode
                                For intNode1 = 0 To XNode1.ChildNodes.Count - 1
                                    XNode2 = XNode1.ChildNodes(intNode1)
                                    If Not XNode2 Is Nothing Then
                                        Select Case XNode2.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                ' Unlike the equity block, these values are read
                                                ' straight from the element itself rather than from
                                                ' its first child.
                                                sprSTCG_Sheet1.Cells(15, rOw).Text = XNode2.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(16, rOw).Text = XNode2.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(17, rOw).Text = XNode2.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(18, rOw).Text = XNode2.InnerText
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(19, rOw).Text = XNode2.InnerText
                                            Case "DeductSec48"
                                                For intNode2 = 0 To XNode2.ChildNodes.Count - 1
                                                    Select Case XNode2.ChildNodes(intNode2).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(21, rOw).Text = IIf(XNode2.ChildNodes(intNode2) Is Nothing, 0, XNode2.ChildNodes(intNode2).InnerText)
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(22, rOw).Text = IIf(XNode2.ChildNodes(intNode2) Is Nothing, 0, XNode2.ChildNodes(intNode2).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(23, rOw).Text = IIf(XNode2.ChildNodes(intNode2) Is Nothing, 0, XNode2.ChildNodes(intNode2).InnerText)
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(24, rOw).Text = IIf(XNode2.ChildNodes(intNode2) Is Nothing, 0, XNode2.ChildNodes(intNode2).InnerText)
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(25, rOw).Text = XNode2.InnerText
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(26, rOw).Text = XNode2.InnerText
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(27, rOw).Text = XNode2.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Same element set as NRISecur115AD, shifted down 15 rows. For example,
                        ' FullConsideration goes to row 34 instead of row 19.
                        Case "SaleOnOtherAssets"
                            If XNode1.HasChildNodes Then
                                Dim XNode2 As XmlNode
                                For intNode1 = 0 To XNode1.ChildNodes.Count - 1
                                    XNode2 = XNode1.ChildNodes(intNode1)
                                    If Not XNode2 Is Nothing Then
                                        Select Case XNode2.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprSTCG_Sheet1.Cells(30, rOw).Text = XNode2.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(31, rOw).Text = XNode2.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(32, rOw).Text = XNode2.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(33, rOw).Text = XNode2.InnerText
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(34, rOw).Text = XNode2.InnerText
                                            Case "DeductSec48"
                                                For intNode2 = 0 To XNode2.ChildNodes.Count - 1
                                                    Select Case XNode2.ChildNodes(intNode2).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(36, rOw).Text = IIf(XNode2.ChildNodes(intNode2) Is Nothing, 0, XNode2.ChildNodes(intNode2).InnerText)
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(37, rOw).Text = IIf(XNode2.ChildNodes(intNode2) Is Nothing, 0, XNode2.ChildNodes(intNode2).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(38, rOw).Text = IIf(XNode2.ChildNodes(intNode2) Is Nothing, 0, XNode2.ChildNodes(intNode2).InnerText)
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(39, rOw).Text = IIf(XNode2.ChildNodes(intNode2) Is Nothing, 0, XNode2.ChildNodes(intNode2).InnerText)
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(40, rOw).Text = XNode2.InnerText
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(41, rOw).Text = XNode2.InnerText
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(42, rOw).Text = XNode2.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' The flag text is stored as it appears in the XML, in row 43.
                        Case "UnutilizedStcgFlag"
                            sprSTCG_Sheet1.Cells(43, rOw).Text = XNode1.InnerText
                        ' Each child of UnutilizedCg is one entry, written to sprSTCG1 row Cnt in
                        ' columns 0 to 4. Unlike the buyer sheet, no rows are added here, so the
                        ' entries must fit the sheet's existing RowCount.
                        Case "UnutilizedCg"
                            If XNode1.HasChildNodes Then
                                Dim XNode2 As XmlNode
                                For intNode1 = 0 To XNode1.ChildNodes.Count - 1
                                    XNode2 = XNode1.ChildNodes(intNode1)
                                    For intNode2 = 0 To XNode2.ChildNodes.Count - 1
                                        Select Case XNode2.ChildNodes(intNode2).Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                sprSTCG1_Sheet1.Cells(Cnt, 0).Text = XNode2.ChildNodes(intNode2).InnerText
                                            Case "SectionClmd"
                                                sprSTCG1_Sheet1.Cells(Cnt, 1).Text = XNode2.ChildNodes(intNode2).InnerText
                                            Case "YrInWhichAssetAcq"
                                                sprSTCG1_Sheet1.Cells(Cnt, 2).Text = XNode2.ChildNodes(intNode2).InnerText
                                            Case "AmtUtilized"
                                                ' Val turns the text into a number for the amount
                                                ' columns. A leading numeric part is kept and a
                                                ' non-numeric start yields 0: for example, "1500"
                                                ' gives 1500 and "abc" gives 0.
                                                sprSTCG1_Sheet1.Cells(Cnt, 3).Value = Val(XNode2.ChildNodes(intNode2).InnerText)
                                            Case "AmtUnutilized"
                                                sprSTCG1_Sheet1.Cells(Cnt, 4).Value = Val(XNode2.ChildNodes(intNode2).InnerText)
                                        End Select
                                    Next
                                    ' Advances once per child of UnutilizedCg, even if none of its
                                    ' elements matched, so every entry keeps its own row.
                                    Cnt += 1
                                Next
                            End If
                        ' These totals fill rows 45 to 50 of column 4, one element per row.
                        Case "AmtDeemedStcg"
                            sprSTCG_Sheet1.Cells(45, rOw).Text = XNode1.InnerText
                        Case "TotalAmtDeemedStcg"
                            sprSTCG_Sheet1.Cells(46, rOw).Text = XNode1.InnerText
                        Case "PassThrIncNatureSTCG"
                            sprSTCG_Sheet1.Cells(47, rOw).Text = XNode1.InnerText
                        Case "PassThrIncNatureSTCG15Per"
                            sprSTCG_Sheet1.Cells(48, rOw).Text = XNode1.InnerText
                        Case "PassThrIncNatureSTCG30Per"
                            sprSTCG_Sheet1.Cells(49, rOw).Text = XNode1.InnerText
                        Case "PassThrIncNatureSTCGAppRate"
                            sprSTCG_Sheet1.Cells(50, rOw).Text = XNode1.InnerText

                        ' Each child of NRICgDTAA becomes row intSPR2 of sprSTCG2, columns 0 to 9.
                        ' As with sprSTCG1, the row count is not grown here.
                        Case "NRICgDTAA"
                            If XNode1.HasChildNodes Then
                                Dim XNode2 As XmlNode
                                For intNode1 = 0 To XNode1.ChildNodes.Count - 1
                                    XNode2 = XNode1.ChildNodes(intNode1)
                                    For intNode2 = 0 To XNode2.ChildNodes.Count - 1
                                        Select Case XNode2.ChildNodes(intNode2).Name.Replace(strVar, "")
                                            Case "DTAAamt"
                                                sprSTCG2_Sheet1.Cells(intSPR2, 0).Text = XNode2.ChildNodes(intNode2).InnerText
                                            Case "ItemNoincl"
                                                sprSTCG2_Sheet1.Cells(intSPR2, 1).Text = XNode2.ChildNodes(intNode2).InnerText
                                            Case "CountryName"
                                                sprSTCG2_Sheet1.Cells(intSPR2, 2).Text = XNode2.ChildNodes(intNode2).InnerText
                                            Case "CountryCode"
                                                sprSTCG2_Sheet1.Cells(intSPR2, 3).Text = XNode2.ChildNodes(intNode2).InnerText
                                            Case "DTAAarticle"
                                                sprSTCG2_Sheet1.Cells(intSPR2, 4).Text = XNode2.ChildNodes(intNode2).InnerText
                                            Case "RateAsPerTreaty"
                                                sprSTCG2_Sheet1.Cells(intSPR2, 5).Text = XNode2.ChildNodes(intNode2).InnerText
                                            Case "TaxRescertifiedFlag"
                                                ' Only the exact text "Y" is shown as "Yes". Every
                                                ' other value, including an empty one, is shown as
                                                ' "N".
                                                sprSTCG2_Sheet1.Cells(intSPR2, 6).Text = IIf(XNode2.ChildNodes(intNode2).InnerText = "Y", "Yes", "N")
                                            Case "SecITAct"
                                                sprSTCG2_Sheet1.Cells(intSPR2, 7).Text = XNode2.ChildNodes(intNode2).InnerText
                                            Case "RateAsPerITAct"
                                                sprSTCG2_Sheet1.Cells(intSPR2, 8).Text = XNode2.ChildNodes(intNode2).InnerText
                                            Case "ApplicableRate"
                                                sprSTCG2_Sheet1.Cells(intSPR2, 9).Text = XNode2.ChildNodes(intNode2).InnerText
                                        End Select
                                    Next
                                    ' Advances once per child, matched or not, keeping the rows
                                    ' aligned with the entries.
                                    intSPR2 += 1
                                Next
                            End If
                        Case "TotalAmtNotTaxUsDTAAStcg"
                            sprSTCG_Sheet1.Cells(51, rOw).Text = XNode1.InnerText
                        Case "TotalAmtTaxUsDTAAStcg"
                            ' These two totals go to text boxes rather than to a grid cell.
                            txtSTCGSpecialRateIndiaDTAA.Text = XNode1.InnerText
                        Case "TotalSTCG"
                            txtTotalSTCG.Text = XNode1.InnerText
                    End Select
                End If
            Next
        End If
        ' Calls the change handlers directly with a new ChangeEventArgs for cell 0,0, as if that
        ' cell had been edited. This makes their logic run over the rows just imported without any
        ' user edit. Both calls happen whenever the root element was found, even if it had no
        ' children.
        Call sprSTCG1_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSTCG1), 0, 0))
        Call sprSTCG2_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSTCG2), 0, 0))
    End Sub

End Class
