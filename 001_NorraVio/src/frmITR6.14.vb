' Fills the short-term capital gains part of the ITR-6 form from a loaded XML return. It finds the
' first ShortTermCapGain element and walks its child elements, copying each recognised value into
' a fixed row of sprSTCG_Sheet1, into the detail grids sprSTCG1 to sprSTCG4, or into text boxes;
' elements with other names are ignored. Names are compared after the strVar prefix is removed, so
' the same cases match whatever prefix the caller passes. Scalar values go to column 4, while
' repeating groups (equity/MF columns, unutilized gain rows and DTAA rows) advance their own
' counters. Exemption details go through ImportCGDeduction, and the matching grid's button or
' change handler is then invoked directly so it sees the imported data.
Imports System.IO

Imports System.Xml
Imports System.Xml.XPath

Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Security.Cryptography
Imports System.Math
Imports System.Net.Mail
Imports mshtml
Partial Public Class frmITR6
    Inherits Form

#Region "Import data from XML file" 
    ''' <summary>
    ''' On Error Resume Next means a failing statement is skipped and the import carries on. For
    ''' example, reading ChildNodes(3) of a DeductSec48 element that has only three children fails,
    ''' but the later rows are still filled. Numeric fields pass through Val, which reads the
    ''' leading number and returns 0 for empty or non-numeric text: Val("") gives 0 and Val("1500")
    ''' gives 1500.
    ''' </summary>
    Private Sub ImportShortTermCapGainForITR6(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim j, k, r, s, i As Integer
        ' j stays 4 for the whole import, so every single-valued item lands in column 4 of
        ' sprSTCG_Sheet1.
        j = 4
        ' k is the next free row in sprSTCG3_Sheet1 and s the next free row in sprSTCG4_Sheet1;
        ' both start at row 0.
        k = 0
        r = 0
        s = 0
        ' i starts at the same column as j but moves right once for each equity/MF detail group.
        i = j
        ' The leading "//" matches the element at any depth, and only the first match is read;
        ' nsmgr must map the prefix carried in strVar or nothing is found.
        Dim objParentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ShortTermCapGain", nsmgr)
        ' With no ShortTermCapGain element, every sheet and text box keeps whatever it held before
        ' the call.
        If objParentNode Is Nothing Then Exit Sub
        If objParentNode.HasChildNodes Then
            For Each objChildNode As XmlNode In objParentNode.ChildNodes
                If Not objChildNode Is Nothing Then
                    ' Removing strVar makes the match prefix-independent: with strVar = "p:", the
                    ' node "p:TotalSTCG" becomes "TotalSTCG" and reaches that case.
                    Select Case objChildNode.Name.Replace(strVar, "")
                        Case "SaleofLandBuild"
                            If objChildNode.HasChildNodes Then
                                For Each objGChildNode As XmlNode In objChildNode.ChildNodes
                                    If Not objGChildNode Is Nothing Then
                                        Select Case objGChildNode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' Land and building values occupy rows 2 to 12 of
                                                ' column j.
                                                sprSTCG_Sheet1.Cells(2, j).Value = Val(objGChildNode.InnerText)
                                            Case "PropertyValuation"
                                                sprSTCG_Sheet1.Cells(3, j).Value = Val(objGChildNode.InnerText)
                                            Case "FullConsideration50C"
                                                sprSTCG_Sheet1.Cells(4, j).Value = Val(objGChildNode.InnerText)
                                            Case "DeductSec48"
                                                ' The four deduction amounts are taken by position
                                                ' rather than by name, so they must appear in the
                                                ' XML in the order that rows 6 to 9 expect.
                                                sprSTCG_Sheet1.Cells(6, j).Value = Val(objGChildNode.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(7, j).Value = Val(objGChildNode.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(8, j).Value = Val(objGChildNode.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(9, j).Value = Val(objGChildNode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(10, j).Value = Val(objGChildNode.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If objGChildNode.HasChildNodes Then
                                                    ' An index loop is used because n is passed on as
                                                    ' the target row for each detail entry.
                                                    For n As Integer = 0 To objGChildNode.ChildNodes.Count - 1
                                                        Dim objGCChildNode As XmlNode = objGChildNode.ChildNodes(n)
                                                        Select Case objGCChildNode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' n counts every child of ExemptionOrDednUs54, not
                                                                ' only detail entries. If ExemptionGrandTotal came
                                                                ' first, the first detail would go to row 1 and row
                                                                ' 0 would be left as it was.
                                                                ImportCGDeduction(sprSTCG1_Sheet1, n, strVar, objGCChildNode)
                                                            Case "ExemptionGrandTotal"
                                                                ' Row 11 becomes a button whose caption shows the
                                                                ' total, or "Details" when the total is empty.
                                                                Dim btnDtl As New ButtonCellType
                                                                If objGCChildNode.InnerText = String.Empty Then
                                                                    btnDtl.Text = "Details"
                                                                Else
                                                                    btnDtl.Text = Val(objGCChildNode.InnerText)
                                                                End If
                                                                sprSTCG_Sheet1.Cells(11, j).CellType = btnDtl
                                                                ' The cell value still goes through Val, so an empty
                                                                ' total is stored as 0 while the caption reads
                                                                ' "Details".
                                                                sprSTCG_Sheet1.Cells(11, j).Value = Val(objGCChildNode.InnerText)
                                                                ' The click handler is called directly with no
                                                                ' sender or event arguments. It runs after the
                                                                ' detail rows and the row 11 value are in place.
                                                                Call btnSTCG1_Click(Nothing, Nothing)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' When no grand total was imported, row 11 is set to
                                                ' 0 before the gain is written to row 12.
                                                If sprSTCG_Sheet1.Cells(11, j).Text = "" Then sprSTCG_Sheet1.Cells(11, j).Value = 0
                                                sprSTCG_Sheet1.Cells(12, j).Value = Val(objGChildNode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "SlumpSaleInStcg"
                            ' Slump sale values are read from the first three children by position
                            ' into rows 14 to 16.
                            sprSTCG_Sheet1.Cells(14, j).Value = Val(objChildNode.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(15, j).Value = Val(objChildNode.ChildNodes(1).InnerText)
                            sprSTCG_Sheet1.Cells(16, j).Value = Val(objChildNode.ChildNodes(2).InnerText)
                        Case "EquityMFonSTT"
                            If objChildNode.HasChildNodes Then
                                For Each objGChildNode As XmlNode In objChildNode.ChildNodes
                                    If Not objGChildNode Is Nothing Then
                                        Select Case objGChildNode.Name.Replace(strVar, "")
                                            Case "MFSectionCode"
                                                ' Only this exact section code is shown as it is;
                                                ' any other value, including an empty one, is
                                                ' displayed as "111A (For Others)".
                                                If objGChildNode.InnerText = "5AD1biip" Then
                                                    ' This uses column i, not j, so the section code
                                                    ' sits in the same column as the detail group that
                                                    ' follows it.
                                                    sprSTCG_Sheet1.Cells(17, i).Text = objGChildNode.InnerText
                                                Else
                                                    sprSTCG_Sheet1.Cells(17, i).Text = "111A (For Others)"
                                                End If
                                            Case "EquityMFonSTTDtls"
                                                If objGChildNode.HasChildNodes Then
                                                    For Each objGCChildNode As XmlNode In objGChildNode.ChildNodes
                                                        Select Case objGCChildNode.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                ' Equity/MF details fill rows 18 to 26 of the
                                                                ' current column i.
                                                                sprSTCG_Sheet1.Cells(18, i).Value = Val(objGCChildNode.InnerText)
                                                            Case "DeductSec48"
                                                                sprSTCG_Sheet1.Cells(20, i).Value = Val(objGCChildNode.ChildNodes(0).InnerText)
                                                                sprSTCG_Sheet1.Cells(21, i).Value = Val(objGCChildNode.ChildNodes(1).InnerText)
                                                                sprSTCG_Sheet1.Cells(22, i).Value = Val(objGCChildNode.ChildNodes(2).InnerText)
                                                                sprSTCG_Sheet1.Cells(23, i).Value = Val(objGCChildNode.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                sprSTCG_Sheet1.Cells(24, i).Value = Val(objGCChildNode.InnerText)
                                                            Case "LossSec94of7Or94of8"
                                                                ' Here the loss and the gain are read from the first
                                                                ' child of their elements, unlike the NRI and
                                                                ' other-asset blocks, which read the element's own
                                                                ' text.
                                                                sprSTCG_Sheet1.Cells(25, i).Value = Val(objGCChildNode.ChildNodes(0).InnerText)
                                                            Case "CapgainonAssets"
                                                                sprSTCG_Sheet1.Cells(26, i).Value = Val(objGCChildNode.ChildNodes(0).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                                ' The column moves on only after a detail group has
                                                ' been read. With two section code and detail pairs,
                                                ' the first pair fills column 4 and the second fills
                                                ' column 5. A section code must therefore come
                                                ' before its details to share their column.
                                                i = i + 1
                                        End Select
                                    End If
                                Next objGChildNode
                            End If
                        Case "NRITransacSec48Dtl"
                            ' The two NRI section 48 values come from the first two children by
                            ' position and go into rows 29 and 30.
                            sprSTCG_Sheet1.Cells(29, j).Value = Val(objChildNode.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(30, j).Value = Val(objChildNode.ChildNodes(1).InnerText)
                        Case "NRISecur115AD"
                            If objChildNode.HasChildNodes Then
                                For Each objGChildNode As XmlNode In objChildNode.ChildNodes
                                    If Not objGChildNode Is Nothing Then
                                        Select Case objGChildNode.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                ' NRI securities fill rows 32 to 44 of column j,
                                                ' with the four deduction amounts in rows 38 to 41
                                                ' again taken by position.
                                                sprSTCG_Sheet1.Cells(32, j).Value = Val(objGChildNode.InnerText)
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(33, j).Value = Val(objGChildNode.InnerText)
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(34, j).Value = Val(objGChildNode.InnerText)
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(35, j).Value = Val(objGChildNode.InnerText)
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(36, j).Value = Val(objGChildNode.InnerText)
                                            Case "DeductSec48"
                                                sprSTCG_Sheet1.Cells(38, j).Value = Val(objGChildNode.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(39, j).Value = Val(objGChildNode.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(40, j).Value = Val(objGChildNode.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(41, j).Value = Val(objGChildNode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(42, j).Value = Val(objGChildNode.InnerText)
                                            Case "LossSec94of7Or94of8"
                                                ' This reads the element's whole InnerText; if the
                                                ' element had several children, their texts would be
                                                ' joined before Val reads the leading number.
                                                sprSTCG_Sheet1.Cells(43, j).Value = Val(objGChildNode.InnerText)
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(44, j).Value = Val(objGChildNode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "SaleOnOtherAssets"
                            If objChildNode.HasChildNodes Then
                                For Each objGChildNode As XmlNode In objChildNode.ChildNodes
                                    If Not objGChildNode Is Nothing Then
                                        Select Case objGChildNode.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                ' Other-asset sales use the same layout as land and
                                                ' building, shifted to rows 47 to 61, with
                                                ' deductions in rows 53 to 56 and the deemed gain in
                                                ' row 59.
                                                sprSTCG_Sheet1.Cells(47, j).Value = Val(objGChildNode.InnerText)
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(48, j).Value = Val(objGChildNode.InnerText)
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(49, j).Value = Val(objGChildNode.InnerText)
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(50, j).Value = Val(objGChildNode.InnerText)
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(51, j).Value = Val(objGChildNode.InnerText)
                                            Case "DeductSec48"
                                                sprSTCG_Sheet1.Cells(53, j).Value = Val(objGChildNode.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(54, j).Value = Val(objGChildNode.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(55, j).Value = Val(objGChildNode.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(56, j).Value = Val(objGChildNode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(57, j).Value = Val(objGChildNode.InnerText)
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(58, j).Value = Val(objGChildNode.InnerText)
                                            Case "DeemedSTCGDeprAsset"
                                                sprSTCG_Sheet1.Cells(59, j).Value = Val(objGChildNode.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If objGChildNode.HasChildNodes Then
                                                    For n As Integer = 0 To objGChildNode.ChildNodes.Count - 1
                                                        Dim objGCChildNode As XmlNode = objGChildNode.ChildNodes(n)
                                                        Select Case objGCChildNode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Exemption details for other assets go to
                                                                ' sprSTCG2_Sheet1, indexed by n in the same way as
                                                                ' the land and building block.
                                                                ImportCGDeduction(sprSTCG2_Sheet1, n, strVar, objGCChildNode)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btnDtl As New ButtonCellType
                                                                If objGCChildNode.InnerText = String.Empty Then
                                                                    btnDtl.Text = "Details"
                                                                Else
                                                                    btnDtl.Text = Val(objGCChildNode.InnerText)
                                                                End If
                                                                ' The button and total for this block sit in row 60,
                                                                ' and btnSTCG2_Click is triggered in place of
                                                                ' btnSTCG1_Click.
                                                                sprSTCG_Sheet1.Cells(60, j).CellType = btnDtl
                                                                sprSTCG_Sheet1.Cells(60, j).Value = Val(objGCChildNode.InnerText)
                                                                Call btnSTCG2_Click(Nothing, Nothing)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' The same default applies here: an empty row 60
                                                ' becomes 0 before the gain is stored in row 61.
                                                If sprSTCG_Sheet1.Cells(60, j).Text = "" Then sprSTCG_Sheet1.Cells(60, j).Value = 0
                                                sprSTCG_Sheet1.Cells(61, j).Value = Val(objGChildNode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "UnutilizedStcgFlag"
                            ' Only "Y" and "N" map to Yes and No; any other text, including an
                            ' empty flag, shows "NA" in row 62.
                            If objChildNode.InnerText = "Y" Then
                                sprSTCG_Sheet1.Cells(62, j).Text = "Yes"
                            ElseIf objChildNode.InnerText = "N" Then
                                sprSTCG_Sheet1.Cells(62, j).Text = "No"
                            Else
                                sprSTCG_Sheet1.Cells(62, j).Text = "NA"
                            End If
                        Case "UnutilizedCg"
                            If objChildNode.HasChildNodes Then
                                ' Each child of UnutilizedCg becomes one row of sprSTCG3_Sheet1,
                                ' and its fields are placed by name into columns 0 to 4.
                                For Each objGChildNode As XmlNode In objChildNode.ChildNodes
                                    ' A child with no sub-elements gives m = -1, so the inner loop
                                    ' is skipped, but k still advances and that row stays blank.
                                    Dim m As Integer = objGChildNode.ChildNodes().Count - 1
                                    For p As Integer = 0 To m
                                        Select Case objGChildNode.ChildNodes(p).Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                ' These values are copied as raw text without Val,
                                                ' so the grid receives exactly what the XML holds.
                                                sprSTCG3_Sheet1.Cells(k, 0).Text = objGChildNode.ChildNodes(p).InnerText
                                            Case "SectionClmd"
                                                sprSTCG3_Sheet1.Cells(k, 1).Text = objGChildNode.ChildNodes(p).InnerText
                                            Case "YrInWhichAssetAcq"
                                                sprSTCG3_Sheet1.Cells(k, 2).Text = objGChildNode.ChildNodes(p).InnerText
                                            Case "AmtUtilized"
                                                sprSTCG3_Sheet1.Cells(k, 3).Text = objGChildNode.ChildNodes(p).InnerText
                                            Case "AmtUnutilized"
                                                sprSTCG3_Sheet1.Cells(k, 4).Text = objGChildNode.ChildNodes(p).InnerText
                                        End Select
                                    Next
                                    ' k only grows, so entries fill rows 0, 1, 2 and on in
                                    ' document order.
                                    k = k + 1
                                Next
                            End If
                        Case "AmtDeemedStcg"
                            ' The change handler runs before row 64 is written, so any value it
                            ' leaves in row 64 is replaced by the imported amount. It only sees
                            ' rows from an UnutilizedCg element that came earlier in the XML.
                            sprSTCG3_Change(Nothing, Nothing)
                            sprSTCG_Sheet1.Cells(64, j).Value = Val(objChildNode.InnerText)
                        Case "TotalAmtDeemedStcg"
                            ' The total deemed gain is stored separately in row 65 and is not
                            ' recomputed here.
                            sprSTCG_Sheet1.Cells(65, j).Value = Val(objChildNode.InnerText)
                        Case "NRICgDTAA"
                            If objChildNode.HasChildNodes Then
                                For Each objGChildNode As XmlNode In objChildNode.ChildNodes
                                    ' The grid is grown one row at a time only when s reaches its
                                    ' current size. With RowCount 3, the fourth entry has s = 3,
                                    ' so RowCount becomes 4 before any cell in that row is set.
                                    If s >= sprSTCG4_Sheet1.RowCount Then sprSTCG4_Sheet1.RowCount += 1
                                    For y As Integer = 0 To objGChildNode.ChildNodes().Count - 1
                                        Select Case objGChildNode.ChildNodes(y).Name.Replace(strVar, "")
                                            Case "DTAAamt"
                                                ' DTAA fields are placed by name into columns 0 to
                                                ' 9, so their order inside the entry does not
                                                ' matter.
                                                sprSTCG4_Sheet1.Cells(s, 0).Text = objGChildNode.ChildNodes(y).InnerText
                                            Case "ItemNoincl"
                                                sprSTCG4_Sheet1.Cells(s, 1).Text = objGChildNode.ChildNodes(y).InnerText
                                            Case "CountryName"
                                                sprSTCG4_Sheet1.Cells(s, 2).Text = objGChildNode.ChildNodes(y).InnerText
                                            Case "CountryCode"
                                                sprSTCG4_Sheet1.Cells(s, 3).Text = objGChildNode.ChildNodes(y).InnerText
                                            Case "DTAAarticle"
                                                sprSTCG4_Sheet1.Cells(s, 4).Text = objGChildNode.ChildNodes(y).InnerText
                                            Case "RateAsPerTreaty"
                                                sprSTCG4_Sheet1.Cells(s, 5).Text = objGChildNode.ChildNodes(y).InnerText
                                            Case "TaxRescertifiedFlag"
                                                ' Anything other than "Y", including an empty or
                                                ' missing-text flag, is shown as "No".
                                                sprSTCG4_Sheet1.Cells(s, 6).Text = IIf(objGChildNode.ChildNodes(y).InnerText = "Y", "Yes", "No")
                                            Case "SecITAct"
                                                sprSTCG4_Sheet1.Cells(s, 7).Text = objGChildNode.ChildNodes(y).InnerText
                                            Case "RateAsPerITAct"
                                                sprSTCG4_Sheet1.Cells(s, 8).Text = objGChildNode.ChildNodes(y).InnerText
                                            Case "ApplicableRate"
                                                sprSTCG4_Sheet1.Cells(s, 9).Text = objGChildNode.ChildNodes(y).InnerText
                                        End Select
                                    Next
                                    ' s advances once per DTAA entry, even when an entry has no
                                    ' recognised fields.
                                    s = s + 1
                                Next
                            End If
                        Case "TotalAmtNotTaxUsDTAAStcg"
                            ' The DTAA totals are copied as text into their boxes without numeric
                            ' conversion.
                            txtSTCGNotChargeableToTaxDTAA.Text = objChildNode.InnerText
                        Case "TotalAmtTaxUsDTAAStcg"
                            txtSTCGSpecialRateIndiaDTAA.Text = objChildNode.InnerText
                        Case "TotalSTCG"
                            ' The overall total goes both to the text box and to row 67 as text,
                            ' so a non-numeric value is kept as it is rather than turned into 0.
                            txtTotalSTCG.Text = objChildNode.InnerText
                            sprSTCG_Sheet1.Cells(67, j).Text = objChildNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
#End Region
End Class
