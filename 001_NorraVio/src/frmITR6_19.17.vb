' Reads the short-term capital gains part of an ITR-6 XML return and copies its values into the
' form's spread sheets, text boxes and detail DataTables. ImportSTCGFor23 finds one root element
' by XPath, then walks that element's direct children and handles each one according to its name
' with the strVar text removed. Single amounts go to fixed rows of sprSTCG_Sheet1 in column 4,
' each land or building sale gets its own column on sprSTCGLand_Sheet1, and each DTAA entry gets
' its own row on sprSTCG4_Sheet1. Repeating detail blocks are added as new rows to dtSTCG_Land,
' dtSTCG_LandDed, dtSTCG_6FDed and dtSTCG_DeemedCG, each tagged with the assessee number and year
' from TPITRMod1 and the type "ITR-6".
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is used in two ways: it is joined in front of RootNodeName in the XPath, and it is
    ''' removed from every element name before the Select Case tests. nsmgr must resolve any prefix
    ''' that strVar carries, or the lookup finds nothing. The method returns nothing. It only sets
    ''' cells and appends DataTable rows, so any clearing of the sheets and tables has to happen
    ''' before it is called.
    ''' </summary>
    Private Sub ImportSTCGFor23(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' From here on, a runtime error in any statement does not stop the import. Execution
        ' resumes at the next statement, so a single bad value or node skips only the assignment
        ' it was in, and the remaining elements are still read.
        On Error Resume Next
        ' Both column indexes start at 4, which is the first data column on the STCG sheets. The
        ' land sheet also places its first sale at 4 + 0. intCol1 is read only for EquityMFonSTT's
        ' FullConsideration, and because it has the same value it writes to the same column as
        ' intCol.
        Dim intCol As Integer = 4, intCol1 As Integer = intCol
        Dim XmlNodeLst As XmlNode, XmlChildNodeLst As XmlNode
        Dim XmlChildNodeLst1 As XmlNode
        Dim intCnt As Integer = 0
        Dim intCnt1 As Integer = 0
        ' intRow is the next free row on sprSTCG4_Sheet1. It is declared once for the whole method
        ' and is never reset, so if there are several NRICgDTAA elements, each one continues below
        ' the rows of the previous one.
        Dim intRow As Integer = 0
        ' The path is "//" followed by strVar and RootNodeName, so it matches the first element
        ' with that name anywhere in the document. For example, strVar "a:" with RootNodeName "B"
        ' gives "//a:B". If no element matches, the method leaves the form unchanged.
        XmlNodeLst = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XmlNodeLst Is Nothing Then Exit Sub
        If XmlNodeLst.HasChildNodes Then
            For intCnt = 0 To XmlNodeLst.ChildNodes.Count - 1
                XmlChildNodeLst = XmlNodeLst.ChildNodes(intCnt)
                If XmlChildNodeLst IsNot Nothing Then
                    ' Replace removes every occurrence of strVar from the qualified name, not just
                    ' a leading one, so the cases below compare against names with the prefix
                    ' removed. An element whose name matches no case is skipped without any
                    ' effect.
                    Select Case XmlChildNodeLst.Name.Replace(strVar, "")
                        Case "SaleofLandBuild"
                            ' Each child of SaleofLandBuild is one sale. Its position intCnt1
                            ' decides both its sheet column (intCnt1 + 4) and the 1-based sale
                            ' number (intCnt1 + 1) written into the related DataTable rows.
                            If XmlChildNodeLst.HasChildNodes Then
                                For intCnt1 = 0 To XmlChildNodeLst.ChildNodes.Count - 1
                                    XmlChildNodeLst1 = XmlChildNodeLst.ChildNodes(intCnt1)
                                    ' The sheet grows by one column, just in time for the sale
                                    ' about to be written. For example, with ColumnCount 5 the
                                    ' first sale (column 4) fits. The second sale needs column 5,
                                    ' and since 5 >= 5 the count becomes 6. SprLandWidth runs
                                    ' after each new column, so it sees the updated ColumnCount.
                                    If (intCnt1 + 4) >= sprSTCGLand_Sheet1.ColumnCount Then
                                        sprSTCGLand_Sheet1.ColumnCount += 1
                                        TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1)
                                    End If
                                    If XmlChildNodeLst1 IsNot Nothing Then
                                        For intCnt2 As Short = 0 To XmlChildNodeLst1.ChildNodes.Count - 1
                                            Select Case XmlChildNodeLst1.ChildNodes(intCnt2).Name.Replace(strVar, "")
                                                Case "FullConsideration"
                                                    ' The sale's fields are copied as raw text into
                                                    ' fixed rows: 2 to 4 for the consideration values
                                                    ' and 6 to 10 for costs, deductions and balance. Row
                                                    ' 5 is not written by this method. Rows 11 to 13 are
                                                    ' filled by the nested blocks below.
                                                    sprSTCGLand_Sheet1.Cells(2, intCnt1 + 4).Text = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                                Case "PropertyValuation"
                                                    sprSTCGLand_Sheet1.Cells(3, intCnt1 + 4).Text = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                                Case "FullConsideration50C"
                                                    sprSTCGLand_Sheet1.Cells(4, intCnt1 + 4).Text = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                                Case "AquisitCost"
                                                    sprSTCGLand_Sheet1.Cells(6, intCnt1 + 4).Text = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                                Case "ImproveCost"
                                                    sprSTCGLand_Sheet1.Cells(7, intCnt1 + 4).Text = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                                Case "ExpOnTrans"
                                                    sprSTCGLand_Sheet1.Cells(8, intCnt1 + 4).Text = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                                Case "TotalDedn"
                                                    sprSTCGLand_Sheet1.Cells(9, intCnt1 + 4).Text = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                                Case "Balance"
                                                    sprSTCGLand_Sheet1.Cells(10, intCnt1 + 4).Text = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                                Case "ExemptionOrDednUs54"
                                                    Dim XmlChildNodeLst2 As XmlNode = XmlChildNodeLst1.ChildNodes(intCnt2)
                                                    ' Each ExemptionOrDednUs54Dtls child becomes its own
                                                    ' row in dtSTCG_LandDed. ExemptionGrandTotal is
                                                    ' handled separately and only drives the button cell
                                                    ' in row 11.
                                                    For intCnt3 As Short = 0 To XmlChildNodeLst2.ChildNodes.Count - 1
                                                        Select Case XmlChildNodeLst2.ChildNodes(intCnt3).Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                Dim XmlChildNodeLst3 As XmlNode = XmlChildNodeLst2.ChildNodes(intCnt3)
                                                                Dim dtSTCGDed As DataRow = dtSTCG_LandDed.NewRow
                                                                dtSTCGDed("AssesseeNo") = TPITRMod1.intAssesseeNo
                                                                dtSTCGDed("AY") = TPITRMod1.strAY
                                                                ' The Description comes from the Tag already stored
                                                                ' on row 11 of this sale's column; this method reads
                                                                ' that Tag but never sets it. Col1 records which
                                                                ' sale the deduction belongs to. For example, the
                                                                ' third sale has intCnt1 = 2, sits in column 6, and
                                                                ' gets Col1 = 3.
                                                                dtSTCGDed("Description") = sprSTCGLand_Sheet1.Cells(11, intCnt1 + 4).Tag
                                                                dtSTCGDed("Col1") = intCnt1 + 1
                                                                ' Only ExemptionSecCode and ExemptionAmount are
                                                                ' copied, into Col2 and Col3. If a detail has
                                                                ' neither, the row is still added, with only its key
                                                                ' columns and description filled.
                                                                For intCnt4 As Integer = 0 To XmlChildNodeLst3.ChildNodes.Count - 1
                                                                    Select Case XmlChildNodeLst3.ChildNodes(intCnt4).Name.Replace(strVar, "")
                                                                        Case "ExemptionSecCode"
                                                                            dtSTCGDed("Col2") = XmlChildNodeLst3.ChildNodes(intCnt4).InnerText
                                                                        Case "ExemptionAmount"
                                                                            dtSTCGDed("Col3") = XmlChildNodeLst3.ChildNodes(intCnt4).InnerText
                                                                    End Select
                                                                Next
                                                                dtSTCGDed("ITRType") = "ITR-6"
                                                                dtSTCG_LandDed.Rows.Add(dtSTCGDed)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btnCell As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                ' An empty total gives a button captioned "Details".
                                                                ' Otherwise the caption shows the numeric total. In
                                                                ' both cases Value is set from Val, so an empty
                                                                ' total stores 0. For example, "12500" stores 12500,
                                                                ' and text with trailing non-digits stores only its
                                                                ' leading number.
                                                                If XmlChildNodeLst2.ChildNodes(intCnt3).InnerText = "" Then
                                                                    btnCell.Text = "Details"
                                                                Else
                                                                    btnCell.Text = Val(XmlChildNodeLst2.ChildNodes(intCnt3).InnerText)
                                                                End If
                                                                sprSTCGLand_Sheet1.Cells(11, intCnt1 + 4).Value = Val(XmlChildNodeLst2.ChildNodes(intCnt3).InnerText)
                                                                sprSTCGLand_Sheet1.Cells(11, intCnt1 + 4).CellType = btnCell
                                                        End Select
                                                    Next
                                                Case "CapgainonAssets"
                                                    sprSTCGLand_Sheet1.Cells(12, intCnt1 + 4).Text = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                                Case "TrnsfImmblPrprty"
                                                    ' One dtSTCG_Land row is built per TrnsfImmblPrprty
                                                    ' element. If it has several TrnsfImmblPrprtyDtls
                                                    ' children, each one writes into the same row's Col2
                                                    ' to Col7, so a field present in more than one
                                                    ' detail ends up with the value from the last one.
                                                    Dim XmlChildNodeLst3 As XmlNode = XmlChildNodeLst1.ChildNodes(intCnt2)
                                                    Dim dtSTCG As DataRow = dtSTCG_Land.NewRow
                                                    dtSTCG("AssesseeNo") = TPITRMod1.intAssesseeNo
                                                    dtSTCG("AY") = TPITRMod1.strAY
                                                    ' As with the deduction rows, the Description is
                                                    ' read from the Tag on this sale's column, here row
                                                    ' 13. Col1 is again the 1-based sale number that
                                                    ' links the buyer row to its column.
                                                    dtSTCG("Description") = sprSTCGLand_Sheet1.Cells(13, intCnt1 + 4).Tag
                                                    dtSTCG("Col1") = intCnt1 + 1
                                                    For intCnt3 As Short = 0 To XmlChildNodeLst3.ChildNodes.Count - 1
                                                        Select Case XmlChildNodeLst3.ChildNodes(intCnt3).Name.Replace(strVar, "")
                                                            Case "TrnsfImmblPrprtyDtls"
                                                                Dim XmlChildNodeLst4 As XmlNode = XmlChildNodeLst3.ChildNodes(intCnt3)
                                                                For intCnt4 As Integer = 0 To XmlChildNodeLst4.ChildNodes.Count - 1
                                                                    Select Case XmlChildNodeLst4.ChildNodes(intCnt4).Name.Replace(strVar, "")
                                                                        Case "NameOfBuyer"
                                                                            dtSTCG("Col2") = XmlChildNodeLst4.ChildNodes(intCnt4).InnerText
                                                                        Case "PANofBuyer"
                                                                            dtSTCG("Col3") = XmlChildNodeLst4.ChildNodes(intCnt4).InnerText
                                                                        Case "PercentageShare"
                                                                            dtSTCG("Col4") = XmlChildNodeLst4.ChildNodes(intCnt4).InnerText
                                                                        Case "Amount"
                                                                            dtSTCG("Col5") = XmlChildNodeLst4.ChildNodes(intCnt4).InnerText
                                                                        Case "AddressOfProperty"
                                                                            dtSTCG("Col6") = XmlChildNodeLst4.ChildNodes(intCnt4).InnerText
                                                                        Case "PinCode"
                                                                            dtSTCG("Col7") = XmlChildNodeLst4.ChildNodes(intCnt4).InnerText
                                                                    End Select
                                                                Next
                                                        End Select
                                                    Next
                                                    ' The row is added after all details have been read,
                                                    ' even when TrnsfImmblPrprty has no detail children,
                                                    ' in which case only the key and description columns
                                                    ' are set.
                                                    dtSTCG("ITRType") = "ITR-6"
                                                    dtSTCG_Land.Rows.Add(dtSTCG)
                                            End Select
                                        Next
                                    End If
                                Next
                            End If
                        Case "SlumpSaleInStcg"
                            ' The slump sale values go through Val and are stored as numeric
                            ' Values in rows 1 to 3 of column 4, unlike most other sections, which
                            ' store raw text. An empty element therefore stores 0.
                            For intCnt1 = 0 To XmlChildNodeLst.ChildNodes.Count - 1
                                Select Case XmlChildNodeLst.ChildNodes(intCnt1).Name.Replace(strVar, "")
                                    Case "FullConsideration"
                                        sprSTCG_Sheet1.Cells(1, intCol).Value = Val(XmlChildNodeLst.ChildNodes(intCnt1).InnerText)
                                    Case "NetWorthOfDivision"
                                        sprSTCG_Sheet1.Cells(2, intCol).Value = Val(XmlChildNodeLst.ChildNodes(intCnt1).InnerText)
                                    Case "CapgainonAssets"
                                        sprSTCG_Sheet1.Cells(3, intCol).Value = Val(XmlChildNodeLst.ChildNodes(intCnt1).InnerText)
                                End Select
                            Next
                        Case "EquityMFonSTT"
                            ' All EquityMFonSTT data goes to the single fixed column 4, in rows 4
                            ' to 13. If the return contains more than one EquityMFonSTT element,
                            ' each later one writes over the same cells.
                            If XmlChildNodeLst.HasChildNodes Then
                                For intCnt1 = 0 To XmlChildNodeLst.ChildNodes.Count - 1
                                    XmlChildNodeLst1 = XmlChildNodeLst.ChildNodes(intCnt1)
                                    If XmlChildNodeLst1 IsNot Nothing Then
                                        Select Case XmlChildNodeLst1.Name.Replace(strVar, "")
                                            Case "MFSectionCode"
                                                ' Only the codes "1A" and "5AD1biip" are turned into
                                                ' display captions. Any other code, including an
                                                ' empty one, clears row 4 instead of keeping the raw
                                                ' code.
                                                Select Case XmlChildNodeLst1.InnerText
                                                    Case "1A"
                                                        sprSTCG_Sheet1.Cells(4, intCol).Text = "111A (For Others)"
                                                    Case "5AD1biip"
                                                        sprSTCG_Sheet1.Cells(4, intCol).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)"
                                                    Case Else
                                                        sprSTCG_Sheet1.Cells(4, intCol).Text = ""
                                                End Select
                                            Case "EquityMFonSTTDtls"
                                                If XmlChildNodeLst1.HasChildNodes Then
                                                    Dim XmlNodeLst11 As XmlNode
                                                    ' This loop goes one level deeper than the other
                                                    ' sections. FullConsideration and BalanceCG sit
                                                    ' directly under EquityMFonSTTDtls, while the four
                                                    ' cost fields sit inside DeductSec48 and go to rows
                                                    ' 7 to 10. Row 6 is not written.
                                                    For intCnt2 As Integer = 0 To XmlChildNodeLst1.ChildNodes.Count - 1
                                                        XmlNodeLst11 = XmlChildNodeLst1.ChildNodes(intCnt2)
                                                        Select Case XmlNodeLst11.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                sprSTCG_Sheet1.Cells(5, intCol1).Text = XmlNodeLst11.InnerText
                                                            Case "DeductSec48"
                                                                For intCnt3 As Integer = 0 To XmlNodeLst11.ChildNodes.Count - 1
                                                                    Select Case XmlNodeLst11.ChildNodes(intCnt3).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprSTCG_Sheet1.Cells(7, intCol).Text = XmlNodeLst11.ChildNodes(intCnt3).InnerText
                                                                        Case "ImproveCost"
                                                                            sprSTCG_Sheet1.Cells(8, intCol).Text = XmlNodeLst11.ChildNodes(intCnt3).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprSTCG_Sheet1.Cells(9, intCol).Text = XmlNodeLst11.ChildNodes(intCnt3).InnerText
                                                                        Case "TotalDedn"
                                                                            sprSTCG_Sheet1.Cells(10, intCol).Text = XmlNodeLst11.ChildNodes(intCnt3).InnerText
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprSTCG_Sheet1.Cells(11, intCol).Text = XmlNodeLst11.InnerText
                                                            Case "LossSec94of7Or94of8"
                                                                ' Here only the first child's text is taken, rather
                                                                ' than the whole element's InnerText. If the element
                                                                ' has no children, the error is skipped by On Error
                                                                ' Resume Next and row 12 (or row 13 for
                                                                ' CapgainonAssets) keeps its previous contents.
                                                                sprSTCG_Sheet1.Cells(12, intCol).Text = XmlNodeLst11.ChildNodes(0).InnerText
                                                            Case "CapgainonAssets"
                                                                sprSTCG_Sheet1.Cells(13, intCol).Text = XmlNodeLst11.ChildNodes(0).InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        Case "NRITransacSec48Dtl"
                            For intCnt1 = 0 To XmlChildNodeLst.ChildNodes.Count - 1
                                ' The NRI amounts are assigned to Value as strings, without Val,
                                ' so the sheet receives the text exactly as it appears in the XML,
                                ' in rows 15 and 16.
                                Select Case XmlChildNodeLst.ChildNodes(intCnt1).Name.Replace(strVar, "")
                                    Case "NRItaxSTTPaid"
                                        sprSTCG_Sheet1.Cells(15, intCol).Value = XmlChildNodeLst.ChildNodes(intCnt1).InnerText
                                    Case "NRItaxSTTNotPaid"
                                        sprSTCG_Sheet1.Cells(16, intCol).Value = XmlChildNodeLst.ChildNodes(intCnt1).InnerText
                                End Select
                            Next
                        Case "NRISecur115AD"
                            If XmlChildNodeLst.HasChildNodes Then
                                Dim XmlChildNodeLst11 As XmlNode
                                ' The NRI section 115AD block fills rows 19 to 31 of column 4. The
                                ' structure is flat except for DeductSec48, whose four cost fields
                                ' go to rows 25 to 28. Row 24 is not written by this method.
                                For intCnt1 = 0 To XmlChildNodeLst.ChildNodes.Count - 1
                                    XmlChildNodeLst11 = XmlChildNodeLst.ChildNodes(intCnt1)
                                    If XmlChildNodeLst11 IsNot Nothing Then
                                        Select Case XmlChildNodeLst11.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprSTCG_Sheet1.Cells(19, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(20, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(21, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(22, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(23, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "DeductSec48"
                                                For intCnt2 As Integer = 0 To XmlChildNodeLst11.ChildNodes.Count - 1
                                                    Select Case XmlChildNodeLst11.ChildNodes(intCnt2).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(25, intCol).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(26, intCol).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(27, intCol).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(28, intCol).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(29, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "LossSec94of7Or94of8"
                                                ' In this block, unlike the equity block,
                                                ' LossSec94of7Or94of8 and CapgainonAssets use the
                                                ' element's full InnerText. For an element with
                                                ' children, InnerText joins all descendant text
                                                ' together.
                                                sprSTCG_Sheet1.Cells(30, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(31, intCol).Text = XmlChildNodeLst11.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "SaleOnOtherAssets"
                            If XmlChildNodeLst.HasChildNodes Then
                                Dim XmlChildNodeLst11 As XmlNode
                                ' The other-assets block uses the same layout as the NRI block but
                                ' 15 rows lower: consideration in rows 34 to 38, costs in rows 40
                                ' to 43, and balance and loss in rows 44 to 45. It adds a deemed
                                ' depreciation row at 46, the exemption button at 47 and the gain
                                ' at 48.
                                For intCnt1 = 0 To XmlChildNodeLst.ChildNodes.Count - 1
                                    XmlChildNodeLst11 = XmlChildNodeLst.ChildNodes(intCnt1)
                                    If XmlChildNodeLst11 IsNot Nothing Then
                                        Select Case XmlChildNodeLst11.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprSTCG_Sheet1.Cells(34, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(35, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(36, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(37, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(38, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "DeductSec48"
                                                For intCnt2 As Integer = 0 To XmlChildNodeLst11.ChildNodes.Count - 1
                                                    Select Case XmlChildNodeLst11.ChildNodes(intCnt2).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(40, intCol).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(41, intCol).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(42, intCol).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(43, intCol).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(44, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(45, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "DeemedSTCGDeprAsset"
                                                sprSTCG_Sheet1.Cells(46, intCol).Text = XmlChildNodeLst11.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If XmlChildNodeLst11.HasChildNodes Then
                                                    Dim XmlChildNodeLst111 As XmlNode
                                                    For intCnt2 As Integer = 0 To XmlChildNodeLst11.ChildNodes.Count - 1
                                                        XmlChildNodeLst111 = XmlChildNodeLst11.ChildNodes(intCnt2)
                                                        Select Case XmlChildNodeLst111.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' A detail element with no children adds no row.
                                                                ' Here Col1 and Col2 hold the section code and
                                                                ' amount, because these deductions carry no sale
                                                                ' number, unlike the land deductions, where Col1 is
                                                                ' the sale index.
                                                                If XmlChildNodeLst111.HasChildNodes Then
                                                                    Dim dtSTCGDed As DataRow = dtSTCG_6FDed.NewRow
                                                                    dtSTCGDed("AssesseeNo") = TPITRMod1.intAssesseeNo
                                                                    dtSTCGDed("AY") = TPITRMod1.strAY
                                                                    ' The Description comes from the Tag on row 47,
                                                                    ' which is the same cell whose CellType becomes the
                                                                    ' exemption button when ExemptionGrandTotal is read.
                                                                    dtSTCGDed("Description") = sprSTCG_Sheet1.Cells(47, intCol).Tag
                                                                    For intCnt3 As Short = 0 To XmlChildNodeLst111.ChildNodes.Count - 1
                                                                        Select Case XmlChildNodeLst111.ChildNodes(intCnt3).Name.Replace(strVar, "")
                                                                            Case "ExemptionSecCode"
                                                                                dtSTCGDed("Col1") = XmlChildNodeLst111.ChildNodes(intCnt3).InnerText
                                                                            Case "ExemptionAmount"
                                                                                dtSTCGDed("Col2") = XmlChildNodeLst111.ChildNodes(intCnt3).InnerText
                                                                        End Select
                                                                    Next
                                                                    dtSTCGDed("ITRType") = "ITR-6"
                                                                    dtSTCG_6FDed.Rows.Add(dtSTCGDed)
                                                                End If
                                                            Case "ExemptionGrandTotal"
                                                                Dim btnCell As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                ' The caption and value rules match the land
                                                                ' exemption button: an empty total shows "Details"
                                                                ' and stores 0, and otherwise the numeric total is
                                                                ' both the caption and the cell Value.
                                                                If XmlChildNodeLst111.InnerText = "" Then
                                                                    btnCell.Text = "Details"
                                                                Else
                                                                    btnCell.Text = Val(XmlChildNodeLst111.InnerText)
                                                                End If
                                                                sprSTCG_Sheet1.Cells(47, intCol).Value = Val(XmlChildNodeLst111.InnerText)
                                                                sprSTCG_Sheet1.Cells(47, intCol).CellType = btnCell
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(48, intCol).Text = XmlChildNodeLst11.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "UnutilizedStcgFlag"
                            ' The flag is turned into display text: "Y" becomes "Yes", "N" becomes
                            ' "No", and anything else, including an empty element, becomes "NA".
                            ' The match is exact and case-sensitive, so "y" also gives "NA".
                            If XmlChildNodeLst.InnerText = "Y" Then
                                sprSTCG_Sheet1.Cells(49, intCol).Text = "Yes"
                            ElseIf XmlChildNodeLst.InnerText = "N" Then
                                sprSTCG_Sheet1.Cells(49, intCol).Text = "No"
                            Else
                                sprSTCG_Sheet1.Cells(49, intCol).Text = "NA"
                            End If
                        Case "UnutilizedCg"
                            ' Each child of UnutilizedCg becomes one dtSTCG_DeemedCG row, with
                            ' Col1 to Col5 taken from its fields. Only AmtUnutilized is also added
                            ' to dblTotal through Val. For example, two entries of 1000 and 2500
                            ' give 3500, and a non-numeric amount adds 0.
                            If XmlChildNodeLst.HasChildNodes Then
                                Dim dblTotal As Double = 0
                                For intCnt1 = 0 To XmlChildNodeLst.ChildNodes.Count - 1
                                    XmlChildNodeLst1 = XmlChildNodeLst.ChildNodes(intCnt1)
                                    ' The Description for every row comes from the Tag on row 50,
                                    ' the cell that then becomes the button showing the total.
                                    Dim dtCYLA As DataRow = dtSTCG_DeemedCG.NewRow
                                    dtCYLA("AssesseeNo") = TPITRMod1.intAssesseeNo
                                    dtCYLA("AY") = TPITRMod1.strAY
                                    dtCYLA("Description") = sprSTCG_Sheet1.Cells(50, intCol).Tag
                                    For intCnt2 As Integer = 0 To XmlChildNodeLst1.ChildNodes.Count - 1
                                        Select Case XmlChildNodeLst1.ChildNodes(intCnt2).Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                dtCYLA("Col1") = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                            Case "SectionClmd"
                                                dtCYLA("Col2") = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                            Case "YrInWhichAssetAcq"
                                                dtCYLA("Col3") = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                            Case "AmtUtilized"
                                                dtCYLA("Col4") = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                            Case "AmtUnutilized"
                                                dtCYLA("Col5") = XmlChildNodeLst1.ChildNodes(intCnt2).InnerText
                                                dblTotal += Val(XmlChildNodeLst1.ChildNodes(intCnt2).InnerText)
                                        End Select
                                    Next
                                    dtCYLA("ITRType") = "ITR-6"
                                    dtSTCG_DeemedCG.Rows.Add(dtCYLA)
                                Next
                                Dim btnCell As New FarPoint.Win.Spread.CellType.ButtonCellType
                                ' A nonzero total becomes both the button caption and the cell
                                ' Value. When the total is 0, the cell shows a "Details" button
                                ' and its Value is left as it was, so an earlier number stays in
                                ' that cell. If UnutilizedCg has no children, none of this runs.
                                If dblTotal <> 0 Then
                                    btnCell.Text = dblTotal
                                    sprSTCG_Sheet1.Cells(50, intCol).Value = dblTotal
                                    sprSTCG_Sheet1.Cells(50, intCol).CellType = btnCell
                                Else
                                    btnCell.Text = "Details"
                                    sprSTCG_Sheet1.Cells(50, intCol).CellType = btnCell
                                End If
                            End If
                        Case "AmtDeemedStcg"
                            ' The deemed amounts and the pass-through income figures are single
                            ' elements copied as raw text into rows 51 to 56 of column 4.
                            sprSTCG_Sheet1.Cells(51, intCol).Text = XmlChildNodeLst.InnerText
                        Case "TotalAmtDeemedStcg"
                            sprSTCG_Sheet1.Cells(52, intCol).Text = XmlChildNodeLst.InnerText
                        Case "PassThrIncNatureSTCG"
                            sprSTCG_Sheet1.Cells(53, intCol).Text = XmlChildNodeLst.InnerText
                        Case "PassThrIncNatureSTCG15Per"
                            sprSTCG_Sheet1.Cells(54, intCol).Text = XmlChildNodeLst.InnerText
                        Case "PassThrIncNatureSTCG30Per"
                            sprSTCG_Sheet1.Cells(55, intCol).Text = XmlChildNodeLst.InnerText
                        Case "PassThrIncNatureSTCGAppRate"
                            sprSTCG_Sheet1.Cells(56, intCol).Text = XmlChildNodeLst.InnerText
                        Case "NRICgDTAA"
                            If XmlChildNodeLst.HasChildNodes Then
                                Dim XmlChildNodeLst11 As XmlNode
                                For intCnt1 = 0 To XmlChildNodeLst.ChildNodes.Count - 1
                                    XmlChildNodeLst11 = XmlChildNodeLst.ChildNodes(intCnt1)
                                    ' The DTAA sheet gains a row only when intRow reaches the
                                    ' current RowCount. For example, with RowCount 1 the first
                                    ' entry uses row 0; the second has intRow 1 >= 1, so RowCount
                                    ' becomes 2 before that entry is written.
                                    If intRow >= sprSTCG4_Sheet1.RowCount Then
                                        sprSTCG4_Sheet1.RowCount += 1
                                    End If
                                    ' Each DTAA entry's fields go to fixed columns 0 to 9 of its
                                    ' row. A field missing from an entry leaves that cell as it
                                    ' was.
                                    For intCnt2 As Integer = 0 To XmlChildNodeLst11.ChildNodes.Count - 1
                                        Select Case XmlChildNodeLst11.ChildNodes(intCnt2).Name.Replace(strVar, "")
                                            Case "DTAAamt"
                                                sprSTCG4_Sheet1.Cells(intRow, 0).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                            Case "ItemNoincl"
                                                sprSTCG4_Sheet1.Cells(intRow, 1).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                            Case "CountryName"
                                                sprSTCG4_Sheet1.Cells(intRow, 2).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                            Case "CountryCode"
                                                sprSTCG4_Sheet1.Cells(intRow, 3).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                            Case "DTAAarticle"
                                                sprSTCG4_Sheet1.Cells(intRow, 4).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                            Case "RateAsPerTreaty"
                                                sprSTCG4_Sheet1.Cells(intRow, 5).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                            Case "TaxRescertifiedFlag"
                                                ' Only an exact "Y" shows "Yes". Every other value,
                                                ' including an empty or missing flag text, shows
                                                ' "No", with no "NA" case here, unlike
                                                ' UnutilizedStcgFlag.
                                                sprSTCG4_Sheet1.Cells(intRow, 6).Text = IIf(XmlChildNodeLst11.ChildNodes(intCnt2).InnerText = "Y", "Yes", "No")
                                            Case "SecITAct"
                                                sprSTCG4_Sheet1.Cells(intRow, 7).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                            Case "RateAsPerITAct"
                                                sprSTCG4_Sheet1.Cells(intRow, 8).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                            Case "ApplicableRate"
                                                sprSTCG4_Sheet1.Cells(intRow, 9).Text = XmlChildNodeLst11.ChildNodes(intCnt2).InnerText
                                        End Select
                                    Next
                                    ' intRow advances once per DTAA entry, even if none of the
                                    ' entry's fields matched, so each child element uses exactly
                                    ' one sheet row.
                                    intRow += 1
                                Next
                            End If
                        ' The DTAA totals go straight into the form's text boxes rather than into
                        ' the spread sheet.
                        Case "TotalAmtNotTaxUsDTAAStcg"
                            txtSTCGNotChargeableToTaxDTAA.Text = XmlChildNodeLst.InnerText
                        Case "TotalAmtTaxUsDTAAStcg"
                            txtSTCGSpecialRateIndiaDTAA.Text = XmlChildNodeLst.InnerText
                        Case "TotalSTCG"
                            ' The overall total is written in two places, the txtTotalSTCG text
                            ' box and row 58 of column 4, and both receive the same raw text.
                            txtTotalSTCG.Text = XmlChildNodeLst.InnerText
                            sprSTCG_Sheet1.Cells(58, intCol).Text = XmlChildNodeLst.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
End Class
