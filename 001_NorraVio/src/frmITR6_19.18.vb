' Reads one capital-gains section of an imported XML return into this form's spread sheets, data
' tables and total text box. The section element is found by XPath, and each of its direct
' children is handled according to its name with the prefix removed. Land and building sales fill
' one column per property on sprLTCGLand_Sheet1 and add detail rows to dtLTCG_LandDed and
' dtLTCG_Land. Most other blocks fill fixed rows of column 4 on sprLTCG_Sheet1, treaty entries
' fill successive rows of sprDeduct9_Sheet1, and unutilized gains add a row to dtLTCG_DeemedInc.
' When the walk ends, the btnLTCG9 click handler is called directly.
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc is the parsed return. strVar is the prefix carried by every element name in it,
    ''' RootNodeName is the unprefixed name of the section to import, and nsmgr resolves that prefix
    ''' for the XPath query. Nothing is returned: all results go into sheet cells, the DataTables
    ''' and txtTotalLTCG.
    ''' </summary>
    Private Sub ImportLTCG23(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as a cell index past the sheet's size or a column the DataTable
        ' lacks, is swallowed. Execution continues at the following statement, so the rest of the
        ' section still loads and the caller gets no sign that a value was skipped.
        On Error Resume Next
        ' i is the sprLTCG_Sheet1 column that receives every value written below, and nothing here
        ' changes it. j starts from it but is then reused only as a loop counter.
        Dim i As Integer = 4
        Dim j As Integer = i
        Dim l As Integer = i
        Dim k1 As Short = 0
        ' This is the next sprDeduct9_Sheet1 row to fill. It is local, so each call starts writing
        ' at row 0, and it advances once per NRICgDTAA child.
        Dim shRowCount As Short = 0
        Dim objnode, child As Xml.XmlNode
        ' The leading // searches the whole document and returns the first element whose qualified
        ' name is strVar followed by RootNodeName. If nsmgr cannot resolve the prefix, the call
        ' throws, the error is skipped, and objnode keeps its initial Nothing.
        objnode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A missing section leaves every sheet untouched and also skips the click handler at the
        ' end.
        If objnode Is Nothing Then Exit Sub
        ' An empty section element skips the loop but still reaches the click handler call.
        If objnode.HasChildNodes = True Then
            For Each child In objnode.ChildNodes
                If child Is Nothing = False Then
                    ' Removing strVar lets each case compare a bare name; for a prefix p:, the
                    ' name p:TotalLTCG becomes TotalLTCG. Text and comment nodes have names
                    ' starting with #, so they match no case and are passed over.
                    Select Case child.Name.Replace(strVar, "")
                        ' Each child node of this element is one property. Its index intLand
                        ' decides the sheet column (intLand + 4), so the first property lands in
                        ' column 4 and the second in column 5. The index counts every child node,
                        ' not only elements.
                        Case "SaleofLandBuild"
                            If child.HasChildNodes = True Then
                                Dim ChChild As Xml.XmlNode
                                Dim intLand As Integer
                                For intLand = 0 To child.ChildNodes.Count - 1
                                    ChChild = child.ChildNodes(intLand)
                                    ' The sheet gains one column when the next index reaches
                                    ' ColumnCount. For example, with 5 columns, intLand 0 writes
                                    ' column 4 without growing, and intLand 1 needs column 5, so
                                    ' the count becomes 6. One column per pass is enough because
                                    ' the index rises by one each time.
                                    If (intLand + 4) >= sprLTCGLand_Sheet1.ColumnCount Then
                                        sprLTCGLand_Sheet1.ColumnCount += 1
                                        ' This is applied right after each added column and before
                                        ' any cell in the new column is written.
                                        SprLandWidth(sprLTCGLand_Sheet1)
                                    End If
                                    If ChChild Is Nothing = False Then
                                        Dim k As Short
                                        For k = 0 To ChChild.ChildNodes.Count - 1
                                            ' Fields map to fixed rows of the property's column: 2
                                            ' to 4 for the consideration values, 6 to 10 for
                                            ' costs, total deduction and balance, 11 for the
                                            ' exemption total and 12 for the gain. Values are
                                            ' copied as text without numeric parsing, and row 5 is
                                            ' not written here.
                                            Select Case ChChild.ChildNodes(k).Name.Replace(strVar, "")
                                                Case "FullConsideration"
                                                    sprLTCGLand_Sheet1.Cells(2, intLand + 4).Text = ChChild.ChildNodes(k).InnerText
                                                Case "PropertyValuation"
                                                    sprLTCGLand_Sheet1.Cells(3, intLand + 4).Text = ChChild.ChildNodes(k).InnerText
                                                Case "FullConsideration50C"
                                                    sprLTCGLand_Sheet1.Cells(4, intLand + 4).Text = ChChild.ChildNodes(k).InnerText
                                                Case "AquisitCost"
                                                    sprLTCGLand_Sheet1.Cells(6, intLand + 4).Text = ChChild.ChildNodes(k).InnerText
                                                Case "ImproveCost"
                                                    sprLTCGLand_Sheet1.Cells(7, intLand + 4).Text = ChChild.ChildNodes(k).InnerText
                                                Case "ExpOnTrans"
                                                    sprLTCGLand_Sheet1.Cells(8, intLand + 4).Text = ChChild.ChildNodes(k).InnerText
                                                Case "TotalDedn"
                                                    sprLTCGLand_Sheet1.Cells(9, intLand + 4).Text = ChChild.ChildNodes(k).InnerText
                                                Case "Balance"
                                                    sprLTCGLand_Sheet1.Cells(10, intLand + 4).Text = ChChild.ChildNodes(k).InnerText
                                                ' This block has two kinds of children. Detail
                                                ' entries become DataTable rows, and the grand total
                                                ' becomes a button cell in row 11 of this column.
                                                Case "ExemptionOrDednUs54"
                                                    Dim bChild As Xml.XmlNode
                                                    bChild = ChChild.ChildNodes(k)
                                                    Dim jk As Short
                                                    For jk = 0 To bChild.ChildNodes.Count - 1
                                                        Select Case bChild.ChildNodes(jk).Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                Dim drsheetRow As DataRow
                                                                ' One row is added per detail entry. Description is
                                                                ' copied from the Tag of the row-11 cell in this
                                                                ' column, and Col1 stores the 1-based property
                                                                ' number. For example, the third property (intLand
                                                                ' 2) uses column 6 and gets Col1 = 3, which ties the
                                                                ' row back to its column.
                                                                drsheetRow = dtLTCG_LandDed.NewRow()
                                                                drsheetRow("AssesseeNo") = intAssesseeNo
                                                                drsheetRow("AY") = strAY
                                                                drsheetRow("Description") = sprLTCGLand_Sheet1.Cells(11, intLand + 4).Tag
                                                                Dim dtrow As Xml.XmlNode = bChild.ChildNodes(jk)
                                                                drsheetRow("Col1") = intLand + 1
                                                                ' Only the section code (Col2) and the amount (Col3)
                                                                ' are taken, both as text. Any other field is
                                                                ' ignored, and a missing field leaves that column at
                                                                ' the DataTable's default.
                                                                For Rowcount = 0 To dtrow.ChildNodes.Count - 1
                                                                    Select Case dtrow.ChildNodes(Rowcount).Name.Replace(strVar, "")
                                                                        Case "ExemptionSecCode"
                                                                            drsheetRow("Col2") = dtrow.ChildNodes(Rowcount).InnerText
                                                                        Case "ExemptionAmount"
                                                                            drsheetRow("Col3") = dtrow.ChildNodes(Rowcount).InnerText
                                                                    End Select
                                                                Next
                                                                ' Every row this method adds to a DataTable is
                                                                ' stamped with the same ITRType literal.
                                                                drsheetRow("ITRType") = "ITR-6"
                                                                dtLTCG_LandDed.Rows.Add(drsheetRow)
                                                            ' InnerText on the ExemptionOrDednUs54 node joins
                                                            ' the text of all its descendants, so the caption is
                                                            ' "Details" only when the whole block holds no text.
                                                            ' Otherwise the caption shows the parsed total. The
                                                            ' cell value always uses Val, which reads the
                                                            ' leading numeric part: "1500" gives 1500 and an
                                                            ' empty string gives 0.
                                                            Case "ExemptionGrandTotal"
                                                                Dim cellButton As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If ChChild.ChildNodes(k).InnerText = "" Then
                                                                    cellButton.Text = "Details"
                                                                Else
                                                                    cellButton.Text = Val(bChild.ChildNodes(jk).InnerText)
                                                                End If
                                                                sprLTCGLand_Sheet1.Cells(11, intLand + 4).Value = Val(bChild.ChildNodes(jk).InnerText)
                                                                sprLTCGLand_Sheet1.Cells(11, intLand + 4).CellType = cellButton
                                                        End Select
                                                    Next
                                                ' The gain for this property goes to row 12 as raw
                                                ' text.
                                                Case "CapgainonAssets"
                                                    sprLTCGLand_Sheet1.Cells(12, intLand + 4).Text = ChChild.ChildNodes(k).InnerText
                                                ' Each transfer details entry adds one dtLTCG_Land
                                                ' row. Its Description comes from the row-13 Tag of
                                                ' this column, and Col1 is the same 1-based property
                                                ' number used for exemption rows.
                                                Case "TrnsfImmblPrprty"
                                                    Dim bChild As Xml.XmlNode
                                                    bChild = ChChild.ChildNodes(k)
                                                    Dim jk As Short
                                                    For jk = 0 To bChild.ChildNodes.Count - 1
                                                        Select Case bChild.ChildNodes(jk).Name.Replace(strVar, "")
                                                            Case "TrnsfImmblPrprtyDtls"
                                                                Dim cChild As Xml.XmlNode
                                                                cChild = bChild.ChildNodes(jk)
                                                                Dim drsheetRow As DataRow
                                                                drsheetRow = dtLTCG_Land.NewRow()
                                                                drsheetRow("AssesseeNo") = intAssesseeNo
                                                                drsheetRow("AY") = strAY
                                                                drsheetRow("Description") = sprLTCGLand_Sheet1.Cells(13, intLand + 4).Tag
                                                                drsheetRow("Col1") = intLand + 1
                                                                ' Buyer name, PAN, share, amount, address and PIN
                                                                ' fill Col2 to Col7 in that order. All are stored as
                                                                ' the element text, including the numeric ones.
                                                                For kl = 0 To cChild.ChildNodes.Count - 1
                                                                    Select Case cChild.ChildNodes(kl).Name.Replace(strVar, "")
                                                                        Case "NameOfBuyer"
                                                                            drsheetRow("Col2") = cChild.ChildNodes(kl).InnerText
                                                                        Case "PANofBuyer"
                                                                            drsheetRow("Col3") = cChild.ChildNodes(kl).InnerText
                                                                        Case "PercentageShare"
                                                                            drsheetRow("Col4") = cChild.ChildNodes(kl).InnerText
                                                                        Case "Amount"
                                                                            drsheetRow("Col5") = cChild.ChildNodes(kl).InnerText
                                                                        Case "AddressOfProperty"
                                                                            drsheetRow("Col6") = cChild.ChildNodes(kl).InnerText
                                                                        Case "PinCode"
                                                                            drsheetRow("Col7") = cChild.ChildNodes(kl).InnerText
                                                                    End Select
                                                                Next
                                                                drsheetRow("ITRType") = "ITR-6"
                                                                dtLTCG_Land.Rows.Add(drsheetRow)
                                                        End Select
                                                    Next
                                            End Select
                                        Next
                                    End If
                                Next
                            End If
                        ' Slump sale figures fill rows 1 to 5 of column i. Consideration, net
                        ' worth and the exemption total are passed through Val, while the balance
                        ' and the gain are copied as text.
                        Case "SlumpSaleInLtcg"
                            If child.HasChildNodes = True Then
                                Dim ChChild As Xml.XmlNode
                                For Each ChChild In child.ChildNodes
                                    If ChChild Is Nothing = False Then
                                        Select Case ChChild.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(1, i).Text = Val(ChChild.InnerText)
                                            Case "NetWorthOfDivision"
                                                sprLTCG_Sheet1.Cells(2, i).Text = Val(ChChild.InnerText)
                                            Case "SlumpBalance"
                                                sprLTCG_Sheet1.Cells(3, i).Text = ChChild.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If ChChild.HasChildNodes Then
                                                    Dim bchild As Xml.XmlNode
                                                    For Each bchild In ChChild.ChildNodes
                                                        Select Case bchild.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Each details element is handed, together with the
                                                                ' prefix, to ImportCGDeduction along with the Tag of
                                                                ' cell (4, 4). That is the same column as i, because
                                                                ' i is 4. There is one call per details element.
                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(4, 4).Tag, strVar, bchild)
                                                            Case "ExemptionGrandTotal"
                                                                ' Val turns the total into a number before it is
                                                                ' assigned to Text, so "2500" shows as 2500 and an
                                                                ' empty total shows 0.
                                                                sprLTCG_Sheet1.Cells(4, i).Text = Val(bchild.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(5, i).Text = ChChild.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Bond and debenture figures fill rows 7 and 9 to 15 of column i, all as
                        ' raw text. Row 8 is not written.
                        Case "SaleofBondsDebntr"
                            If child.HasChildNodes = True Then
                                Dim ChChild As Xml.XmlNode
                                For Each ChChild In child.ChildNodes
                                    If ChChild Is Nothing = False Then
                                        Select Case ChChild.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(7, i).Text = ChChild.InnerText
                                            Case "DeductSec48"
                                                ' j restarts at 0 for each deduction block. Reusing
                                                ' it as the counter has no effect on i, which picks
                                                ' the column.
                                                For j = 0 To ChChild.ChildNodes.Count - 1
                                                    Select Case ChChild.ChildNodes(j).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(9, i).Text = ChChild.ChildNodes(j).InnerText
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(10, i).Text = ChChild.ChildNodes(j).InnerText
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(11, i).Text = ChChild.ChildNodes(j).InnerText
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(12, i).Text = ChChild.ChildNodes(j).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(13, i).Text = ChChild.InnerText
                                            Case "DeductionUnderSec54"
                                                sprLTCG_Sheet1.Cells(14, i).Text = ChChild.InnerText
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(15, i).Text = ChChild.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Fills rows 16 to 25: a description chosen from the section code, then
                        ' the consideration, the deduction parts, the balance, the deduction and
                        ' the gain.
                        Case "Proviso112Applicable"
                            If child.HasChildNodes = True Then
                                Dim ChChild As Xml.XmlNode
                                For Each ChChild In child.ChildNodes
                                    If ChChild Is Nothing = False Then
                                        Select Case ChChild.Name.Replace(strVar, "")
                                            Case "Proviso112SectionCode"
                                                ' Only the two codes listed are turned into
                                                ' description text. Any other code, or an empty one,
                                                ' sets row 16 to an empty string, so the cell never
                                                ' keeps an older description.
                                                Select Case ChChild.InnerText
                                                    Case "22"
                                                        sprLTCG_Sheet1.Cells(16, i).Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
                                                    Case "5ACA1b"
                                                        sprLTCG_Sheet1.Cells(16, i).Text = "GDR of an Indian company reffered in sec.115ACA"
                                                    Case Else
                                                        sprLTCG_Sheet1.Cells(16, i).Text = ""
                                                End Select
                                            Case "Proviso112Applicabledtls"
                                                If ChChild.HasChildNodes = True Then
                                                    Dim bchild As Xml.XmlNode
                                                    For Each bchild In ChChild.ChildNodes
                                                        Select Case bchild.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                ' The consideration is assigned to Value as the raw
                                                                ' string, not parsed with Val like the matching
                                                                ' cells in other blocks.
                                                                sprLTCG_Sheet1.Cells(17, i).Value = bchild.InnerText
                                                            Case "DeductSec48"
                                                                ' The four deduction parts go to rows 19 to 22,
                                                                ' leaving row 18 untouched.
                                                                For j = 0 To bchild.ChildNodes.Count - 1
                                                                    Select Case bchild.ChildNodes(j).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprLTCG_Sheet1.Cells(19, i).Text = bchild.ChildNodes(j).InnerText
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(20, i).Text = bchild.ChildNodes(j).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(21, i).Text = bchild.ChildNodes(j).InnerText
                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(22, i).Text = bchild.ChildNodes(j).InnerText
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(23, i).Text = bchild.InnerText
                                                            Case "DeductionUnderSec54"
                                                                sprLTCG_Sheet1.Cells(24, i).Text = bchild.InnerText
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(25, i).Text = bchild.InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' Equity share sales fill rows 27 and 29 to 40. The consideration and the
                        ' four closing figures are Val-parsed into Value, and the eight deduction
                        ' parts are stored as text.
                        Case "SaleOfEquityShareUs112A"
                            If child.HasChildNodes = True Then
                                Dim ChChild As Xml.XmlNode
                                For Each ChChild In child.ChildNodes
                                    If ChChild Is Nothing = False Then
                                        Select Case ChChild.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(27, i).Value = Val(ChChild.InnerText)
                                            Case "DeductSec48Sec112A"
                                                For j = 0 To ChChild.ChildNodes.Count - 1
                                                    Select Case ChChild.ChildNodes(j).Name.Replace(strVar, "")
                                                        Case "CostOfAquisitionWoInd"
                                                            ' Inside the loop bounds the indexed node always
                                                            ' exists, so the InnerText branch supplies the cell
                                                            ' text and the 0 branch is never chosen here.
                                                            sprLTCG_Sheet1.Cells(29, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(30, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "LTCAAcquiredBf"
                                                            sprLTCG_Sheet1.Cells(31, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "FairMarketValue"
                                                            sprLTCG_Sheet1.Cells(32, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "FullValueConsdrtn"
                                                            sprLTCG_Sheet1.Cells(33, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(34, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(35, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(36, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                    End Select
                                                Next
                                            ' Balance, threshold, deduction and gain go to rows 37
                                            ' to 40 as numbers. A non-numeric text gives 0.
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(37, i).Value = Val(ChChild.InnerText)
                                            Case "LessLTCGThresholdLimit"
                                                sprLTCG_Sheet1.Cells(38, i).Value = Val(ChChild.InnerText)
                                            Case "DeductionUnderSec54"
                                                sprLTCG_Sheet1.Cells(39, i).Value = Val(ChChild.InnerText)
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(40, i).Value = Val(ChChild.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Fills rows 42 to 44. The first value is assigned to Value as raw text
                        ' and the other two to Text.
                        Case "NRIProvisoSec48"
                            If child.HasChildNodes = True Then
                                Dim ChChild As Xml.XmlNode
                                For Each ChChild In child.ChildNodes
                                    If ChChild Is Nothing = False Then
                                        Select Case ChChild.Name.Replace(strVar, "")
                                            Case "LTCGWithoutBenefit"
                                                sprLTCG_Sheet1.Cells(42, i).Value = ChChild.InnerText
                                            Case "DeductionUnderSec54"
                                                sprLTCG_Sheet1.Cells(43, i).Text = ChChild.InnerText
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(44, i).Text = ChChild.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Each details entry writes the section code, five consideration values,
                        ' four deduction parts, balance, deduction and gain into rows 45 to 59,
                        ' skipping rows 46 and 52.
                        Case "NRIOnSec112and115"
                            If child.HasChildNodes = True Then
                                Dim ChChild As Xml.XmlNode
                                For Each ChChild In child.ChildNodes
                                    If ChChild Is Nothing = False Then
                                        Select Case ChChild.Name.Replace(strVar, "")
                                            Case "NRIOnSec112and115Dtls"
                                                If ChChild.HasChildNodes = True Then
                                                    Dim bchild As Xml.XmlNode
                                                    For Each bchild In ChChild.ChildNodes
                                                        Select Case bchild.Name.Replace(strVar, "")
                                                            Case "SectionCode"
                                                                sprLTCG_Sheet1.Cells(45, i).Text = bchild.InnerText
                                                            Case "FullValueConsdRecvUnqshr"
                                                                sprLTCG_Sheet1.Cells(47, i).Text = bchild.InnerText
                                                            Case "FairMrktValueUnqshr"
                                                                sprLTCG_Sheet1.Cells(48, i).Text = bchild.InnerText
                                                            Case "FullValueConsdSec50CA"
                                                                sprLTCG_Sheet1.Cells(49, i).Text = bchild.InnerText
                                                            Case "FullValueConsdOthUnqshr"
                                                                sprLTCG_Sheet1.Cells(50, i).Text = bchild.InnerText
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(51, i).Text = bchild.InnerText
                                                            Case "DeductSec48"
                                                                ' K walks the deduction children, which map to rows
                                                                ' 53 to 56.
                                                                For K = 0 To bchild.ChildNodes.Count - 1
                                                                    Select Case bchild.ChildNodes(K).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprLTCG_Sheet1.Cells(53, i).Text = bchild.ChildNodes(K).InnerText
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(54, i).Text = bchild.ChildNodes(K).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(55, i).Text = bchild.ChildNodes(K).InnerText
                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(56, i).Text = bchild.ChildNodes(K).InnerText
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(57, i).Value = bchild.InnerText
                                                            Case "DeductionUnderSec54"
                                                                sprLTCG_Sheet1.Cells(58, i).Text = bchild.InnerText
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(59, i).Text = bchild.InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' This follows the same layout as the resident equity block 34 rows lower
                        ' (rows 61 and 63 to 74), with the same split between Val-parsed Value
                        ' cells and text cells.
                        Case "NRISaleOfEquityShareUs112A"
                            If child.HasChildNodes = True Then
                                Dim ChChild As Xml.XmlNode
                                For Each ChChild In child.ChildNodes
                                    If ChChild Is Nothing = False Then
                                        Select Case ChChild.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(61, i).Value = Val(ChChild.InnerText)
                                            Case "DeductSec48Sec112A"
                                                For j = 0 To ChChild.ChildNodes.Count - 1
                                                    Select Case ChChild.ChildNodes(j).Name.Replace(strVar, "")
                                                        Case "CostOfAquisitionWoInd"
                                                            sprLTCG_Sheet1.Cells(63, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(64, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "LTCAAcquiredBf"
                                                            sprLTCG_Sheet1.Cells(65, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "FairMarketValue"
                                                            sprLTCG_Sheet1.Cells(66, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "FullValueConsdrtn"
                                                            sprLTCG_Sheet1.Cells(67, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(68, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(69, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(70, i).Text = IIf(ChChild.ChildNodes(j) Is Nothing, 0, ChChild.ChildNodes(j).InnerText)
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(71, i).Value = Val(ChChild.InnerText)
                                            Case "LessLTCGThresholdLimit"
                                                sprLTCG_Sheet1.Cells(72, i).Value = Val(ChChild.InnerText)
                                            Case "DeductionUnderSec54"
                                                sprLTCG_Sheet1.Cells(73, i).Value = Val(ChChild.InnerText)
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(74, i).Value = Val(ChChild.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' The six specified-asset amounts go to rows 76 to 81 of column i as raw
                        ' text.
                        Case "NRISaleofForeignAsset"
                            If child.HasChildNodes = True Then
                                Dim chChild As Xml.XmlNode
                                For Each chChild In child.ChildNodes
                                    If chChild Is Nothing = False Then
                                        Select Case chChild.Name.Replace(strVar, "")
                                            Case "SaleonSpecAsset"
                                                sprLTCG_Sheet1.Cells(76, i).Text = chChild.InnerText
                                            Case "DednSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(77, i).Text = chChild.InnerText
                                            Case "BalonSpeciAsset"
                                                sprLTCG_Sheet1.Cells(78, i).Text = chChild.InnerText
                                            Case "SaleOtherSpecAsset"
                                                sprLTCG_Sheet1.Cells(79, i).Text = chChild.InnerText
                                            Case "DednOtherSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(80, i).Text = chChild.InnerText
                                            Case "BalOtherthanSpecAsset"
                                                sprLTCG_Sheet1.Cells(81, i).Text = chChild.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Sales of other assets fill rows 77 to 89 of column i. Deduction parts
                        ' use rows 83 to 86, the balance row 87, the exemption total row 88 and
                        ' the gain row 89.
                        Case "SaleofAssetNA"
                            If child.HasChildNodes = True Then
                                Dim chChild As Xml.XmlNode
                                For Each chChild In child.ChildNodes
                                    If chChild Is Nothing = False Then
                                        Select Case chChild.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprLTCG_Sheet1.Cells(77, i).Text = chChild.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprLTCG_Sheet1.Cells(78, i).Text = chChild.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprLTCG_Sheet1.Cells(79, i).Text = chChild.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprLTCG_Sheet1.Cells(80, i).Text = chChild.InnerText
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(80, i).Text = chChild.InnerText
                                            Case "DeductSec48"
                                                For j = 0 To chChild.ChildNodes.Count - 1
                                                    Select Case chChild.ChildNodes(j).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(83, i).Text = chChild.ChildNodes(j).InnerText
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(84, i).Text = chChild.ChildNodes(j).InnerText
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(85, i).Text = chChild.ChildNodes(j).InnerText
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(86, i).Text = chChild.ChildNodes(3).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(87, i).Text = chChild.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If chChild.HasChildNodes Then
                                                    Dim bchild As Xml.XmlNode
                                                    For Each bchild In chChild.ChildNodes
                                                        Select Case bchild.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' The details go to ImportCGDeduction with the Tag
                                                                ' of column 2 in row 88 rather than column i.
                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(88, 2).Tag, strVar, bchild)
                                                            Case "ExemptionGrandTotal"
                                                                ' Val makes the exemption total numeric before
                                                                ' display, so an empty total shows 0.
                                                                sprLTCG_Sheet1.Cells(88, i).Text = Val(bchild.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(89, i).Text = chChild.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The flag element's text is copied unchanged to row 90.
                        Case "UnutilizedLtcgFlag"
                            sprLTCG_Sheet1.Cells(90, i).Text = child.InnerText
                        ' A single DataRow is created before the loop and added once after it.
                        ' Col1 to Col5 take the fields of the entries, while AmtUnutilized
                        ' collects the sum of every entry's unutilized amount for row 91.
                        Case "UnutilizedCg"
                            If child.HasChildNodes = True Then
                                Dim chilg As Xml.XmlNode
                                Dim AmtUnutilized As Double = 0
                                Dim drsheetRow As DataRow

                                drsheetRow = dtLTCG_DeemedInc.NewRow()
                                drsheetRow("AssesseeNo") = intAssesseeNo
                                drsheetRow("AY") = strAY
                                ' The Description for this table comes from the Tag of column 2 in
                                ' row 91.
                                drsheetRow("Description") = sprLTCG_Sheet1.Cells(91, 2).Tag
                                For Each chilg In child.ChildNodes
                                    For k = 0 To chilg.ChildNodes.Count - 1
                                        Select Case chilg.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                drsheetRow("Col1") = chilg.ChildNodes(k).InnerText
                                            Case "SectionClmd"
                                                drsheetRow("Col2") = chilg.ChildNodes(k).InnerText
                                            Case "YrInWhichAssetAcq"
                                                drsheetRow("Col3") = chilg.ChildNodes(k).InnerText
                                            Case "AmtUtilized"
                                                ' Utilized and unutilized amounts are stored as
                                                ' numbers via Val, so text that is not numeric
                                                ' becomes 0 instead of raising an error.
                                                drsheetRow("Col4") = Val(chilg.ChildNodes(k).InnerText)
                                            Case "AmtUnutilized"
                                                drsheetRow("Col5") = Val(chilg.ChildNodes(k).InnerText)
                                                ' The total keeps growing across all entries. For
                                                ' example, two entries of 1000 and 250.5 leave
                                                ' AmtUnutilized at 1250.5, and an entry without this
                                                ' field adds nothing.
                                                AmtUnutilized = AmtUnutilized + Val(chilg.ChildNodes(k).InnerText)
                                        End Select
                                    Next
                                Next
                                drsheetRow("ITRType") = "ITR-6"
                                dtLTCG_DeemedInc.Rows.Add(drsheetRow)
                                ' The Double is converted to text for the cell, so the example
                                ' total displays as 1250.5, and a block with no amounts shows 0.
                                sprLTCG_Sheet1.Cells(91, i).Text = AmtUnutilized
                            End If
                        ' These five single values go unchanged to rows 92 to 96 of column i.
                        Case "AmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(92, i).Text = child.InnerText
                        Case "TotalAmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(93, i).Text = child.InnerText
                        Case "PassThrIncNatureLTCG"
                            sprLTCG_Sheet1.Cells(94, i).Text = child.InnerText
                        Case "PassThrIncNatureLTCG10Per"
                            sprLTCG_Sheet1.Cells(95, i).Text = child.InnerText
                        Case "PassThrIncNatureLTCG20Per"
                            sprLTCG_Sheet1.Cells(96, i).Text = child.InnerText
                        ' Each child of this element becomes one sprDeduct9_Sheet1 row, starting
                        ' at row 0, with its ten treaty fields in columns 0 to 9.
                        Case "NRICgDTAA"
                            If child.HasChildNodes = True Then
                                Dim chilg As Xml.XmlNode
                                For Each chilg In child.ChildNodes
                                    For k = 0 To chilg.ChildNodes.Count - 1
                                        Select Case chilg.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "DTAAamt"
                                                sprDeduct9_Sheet1.Cells(shRowCount, 0).Text = chilg.ChildNodes(k).InnerText
                                            Case "ItemNoincl"
                                                sprDeduct9_Sheet1.Cells(shRowCount, 1).Text = chilg.ChildNodes(k).InnerText
                                            Case "CountryName"
                                                sprDeduct9_Sheet1.Cells(shRowCount, 2).Text = chilg.ChildNodes(k).InnerText
                                            Case "CountryCode"
                                                sprDeduct9_Sheet1.Cells(shRowCount, 3).Text = chilg.ChildNodes(k).InnerText
                                            Case "DTAAarticle"
                                                sprDeduct9_Sheet1.Cells(shRowCount, 4).Text = chilg.ChildNodes(k).InnerText
                                            Case "RateAsPerTreaty"
                                                sprDeduct9_Sheet1.Cells(shRowCount, 5).Text = chilg.ChildNodes(k).InnerText
                                            Case "TaxRescertifiedFlag"
                                                ' Only an exact, case-sensitive "Y" shows "Yes";
                                                ' "y", "N" or an empty flag all show "No".
                                                sprDeduct9_Sheet1.Cells(shRowCount, 6).Text = IIf(chilg.ChildNodes(k).InnerText = "Y", "Yes", "No")
                                            Case "SecITAct"
                                                sprDeduct9_Sheet1.Cells(shRowCount, 7).Text = chilg.ChildNodes(k).InnerText
                                            Case "RateAsPerITAct"
                                                sprDeduct9_Sheet1.Cells(shRowCount, 8).Text = chilg.ChildNodes(k).InnerText
                                            Case "ApplicableRate"
                                                sprDeduct9_Sheet1.Cells(shRowCount, 9).Text = chilg.ChildNodes(k).InnerText
                                        End Select
                                    Next
                                    ' The row advances once per child node, whatever that node
                                    ' contains, so row n always holds the fields of the n-th
                                    ' child.
                                    shRowCount = shRowCount + 1
                                Next
                            End If
                        ' These two totals are matched by name but nothing is stored for them.
                        Case "TotalAmtNotTaxUsDTAALtcg"

                        Case "TotalAmtTaxUsDTAALtcg"

                        ' The overall total goes to the text box rather than to a sheet cell.
                        Case "TotalLTCG"
                            txtTotalLTCG.Text = child.InnerText
                    End Select
                End If

            Next
        End If
        ' The button's click handler is called directly with a new sender object and empty event
        ' arguments. This runs for every found section, including an empty one, but not when the
        ' section was missing.
        btnLTCG9_Click(New Object(), New System.EventArgs())
    End Sub
End Class
