' Loads the short-term capital gain section of an XML return into the form: spreadsheet cells,
' text boxes, and four DataTables. The method finds one root element and walks its direct
' children. It dispatches on each child's name with the prefix removed and copies values by fixed
' row and column positions. Land and building sales use one sprSTCGLand column per entry. Most
' other values go into column 4 of sprSTCG. Per-detail records become DataRows stamped with
' intAssesseeNo, strAY and "ITR-5", and their Description is copied from a Tag already set on a
' grid cell. ShortTermCounter30 carries a row position from the NRISecur115AD branch into the
' NRICgDTAA branch, so the order of the children in the XML matters.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports FarPoint.Win.Spread


Partial Public Class frmITR5_19
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' strVar is the namespace prefix text. It is put in front of RootNodeName in the XPath query
	''' and removed from every node name before matching, so nsmgr must resolve that prefix. The
	''' XmlDocument and namespace manager are only read, never reassigned, even though they are
	''' passed ByRef. The DataTables only get rows appended and are never cleared here, so importing
	''' the same document twice adds every detail row twice.
	''' </summary>
	Private Sub ImportShortTermCapGainFor23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error skips only the failing statement and continues with the next one.
        ' Examples are indexing a child that does not exist, a failed Rows.Add, or a bad
        ' conversion. A malformed return therefore leaves some cells unchanged and never reports
        ' an error to the caller.
        On Error Resume Next
        ' Column 4 of sprSTCG_Sheet1 is the only column the single-valued sections write to.
        ' sprSTCGLand_Sheet1 also starts its per-entry columns at 4.
        Dim c As Integer = 4
		' d always equals c; it is used only for the equity FullConsideration cell, so that value
		' lands in the same column 4.
		Dim d As Integer = c
		Dim XmlNodeRoot As XmlNode
		Dim XmlNodeChild As XmlNode
		Dim strTemp As String
		' Of these counters, only ShortTermCounter30 is read later. It is set while NRISecur115AD
		' is read and then used as the first sprSTCG4 row for NRICgDTAA, so it must start at 0 for
		' a document with no NRISecur115AD section.
		Dim ShortTermCounter As Integer = 0, ShortTermCounter1 As Integer = 0, ShortTermCounter30 As Integer = 0
		' The "//" query returns the first matching element anywhere in the document. strVar must
		' include its colon for both the query and the name stripping to work. With "p:" and a
		' root of "R" the query is //p:R, and a child named "p:Balance" reduces to "Balance".
		XmlNodeRoot = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' If the root is absent, the method returns before touching any grid, text box or table.
        If XmlNodeRoot Is Nothing Then Exit Sub
        If XmlNodeRoot.HasChildNodes Then
            ' Only direct children of the root are dispatched. Names that match no Case are
            ' ignored. Children are handled in document order, which decides what
            ' ShortTermCounter30 holds when NRICgDTAA is reached.
            For intChildNodes As Integer = 0 To XmlNodeRoot.ChildNodes.Count - 1
                XmlNodeChild = XmlNodeRoot.ChildNodes(intChildNodes)
                If XmlNodeChild IsNot Nothing Then
                    ' Replace removes every occurrence of the prefix text in the name, not just a
                    ' leading one. Matching against the Case labels is exact and case-sensitive.
                    Select Case XmlNodeChild.Name.Replace(strVar, "")
                        ' Each child of SaleofLandBuild is one property sale and owns one column
                        ' of sprSTCGLand: child index i writes to column i + 4. For example, the
                        ' third sale (index 2) fills column 6. Within that column, rows 2–4 and
                        ' 6–10 take the sale amounts, row 11 the exemption total and row 12 the
                        ' gain. Row 5 is not written here.
                        Case "SaleofLandBuild"
                            Dim XmlNodeGrandChild1 As XmlNode
                            Dim XmlNodeGrandChild As XmlNode
                            Dim KtaxCtr As Short
                            If XmlNodeChild.HasChildNodes Then
                                For intRepeatCounter As Integer = 0 To XmlNodeChild.ChildNodes.Count - 1
                                    XmlNodeGrandChild = XmlNodeChild.ChildNodes(intRepeatCounter)
                                    If XmlNodeGrandChild IsNot Nothing Then
                                        ' The inner counter is a Short. The loop visits every
                                        ' named value of the current sale and routes each one to
                                        ' its fixed row by the Select below.
                                        For KPayCtr As Short = 0 To CShort(XmlNodeGrandChild.ChildNodes.Count - 1)
                                            Select Case XmlNodeGrandChild.ChildNodes(KPayCtr).Name.Replace(strVar, "")
                                                Case "FullConsideration"
                                                    ' Values are copied as raw text, with no numeric
                                                    ' conversion.
                                                    sprSTCGLand_Sheet1.Cells(2, CInt(intRepeatCounter) + 4).Text = XmlNodeGrandChild.ChildNodes(KPayCtr).InnerText
                                                Case "PropertyValuation"
                                                    sprSTCGLand_Sheet1.Cells(3, CInt(intRepeatCounter) + 4).Text = XmlNodeGrandChild.ChildNodes(KPayCtr).InnerText
                                                Case "FullConsideration50C"
                                                    sprSTCGLand_Sheet1.Cells(4, CInt(intRepeatCounter) + 4).Text = XmlNodeGrandChild.ChildNodes(KPayCtr).InnerText
                                                Case "AquisitCost"
                                                    sprSTCGLand_Sheet1.Cells(6, CInt(intRepeatCounter) + 4).Text = XmlNodeGrandChild.ChildNodes(KPayCtr).InnerText
                                                Case "ImproveCost"
                                                    sprSTCGLand_Sheet1.Cells(7, CInt(intRepeatCounter) + 4).Text = XmlNodeGrandChild.ChildNodes(KPayCtr).InnerText
                                                Case "ExpOnTrans"
                                                    sprSTCGLand_Sheet1.Cells(8, CInt(intRepeatCounter) + 4).Text = XmlNodeGrandChild.ChildNodes(KPayCtr).InnerText
                                                Case "TotalDedn"
                                                    sprSTCGLand_Sheet1.Cells(9, CInt(intRepeatCounter) + 4).Text = XmlNodeGrandChild.ChildNodes(KPayCtr).InnerText
                                                Case "Balance"
                                                    sprSTCGLand_Sheet1.Cells(10, CInt(intRepeatCounter) + 4).Text = XmlNodeGrandChild.ChildNodes(KPayCtr).InnerText
                                                ' The exemption block feeds two places. Each detail
                                                ' element becomes a dtSTCG_LandDed row, and the
                                                ' grand total is shown as a button in row 11 of the
                                                ' same column.
                                                Case "ExemptionOrDednUs54"
                                                    XmlNodeGrandChild1 = XmlNodeGrandChild.ChildNodes(KPayCtr)
                                                    For KtaxCtr = 0 To CShort(XmlNodeGrandChild1.ChildNodes.Count - 1)
                                                        Select Case XmlNodeGrandChild1.ChildNodes(KtaxCtr).Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                Dim dr As DataRow
                                                                Dim XmlNodeGrandChild2 As XmlNode = XmlNodeGrandChild1.ChildNodes(KtaxCtr)
                                                                ' One DataRow is built for each detail element. Its
                                                                ' Description is taken from the Tag of row 11 in
                                                                ' this sale's column, so those Tags must be set
                                                                ' before import.
                                                                dr = dtSTCG_LandDed.NewRow
                                                                dr.Item("AssesseeNo") = intAssesseeNo
                                                                dr.Item("AY") = strAY
                                                                dr.Item("Description") = sprSTCGLand_Sheet1.Cells.Get(11, CInt(intRepeatCounter) + 4).Tag
                                                                ' Col1 holds the 1-based sale number, which ties the
                                                                ' deduction back to its grid column. A sale at
                                                                ' column 5 (index 1) stores 2.
                                                                dr.Item("Col1") = CInt(intRepeatCounter) + 1
                                                                Dim KCntr As Integer
                                                                ' Only the section code and amount are read, into
                                                                ' Col2 and Col3. A detail element lacking either one
                                                                ' leaves that column at the table's default.
                                                                For KCntr = 0 To XmlNodeGrandChild2.ChildNodes.Count - 1
                                                                    Select Case XmlNodeGrandChild2.ChildNodes(KCntr).Name.Replace(strVar, "")
                                                                        Case "ExemptionSecCode"
                                                                            dr.Item("Col2") = XmlNodeGrandChild2.ChildNodes(KCntr).InnerText
                                                                        Case "ExemptionAmount"
                                                                            dr.Item("Col3") = XmlNodeGrandChild2.ChildNodes(KCntr).InnerText
                                                                    End Select
                                                                Next KCntr
                                                                dr.Item("ITRType") = "ITR-5"
                                                                ' If Add throws, for example on a table constraint,
                                                                ' the error is swallowed and this deduction row is
                                                                ' lost.
                                                                dtSTCG_LandDed.Rows.Add(dr)
                                                            ' An empty total gives the button the caption
                                                            ' "Details". Otherwise the caption shows the parsed
                                                            ' number, so "12500" shows 12500. Assigning a Double
                                                            ' to Text compiles only because Option Strict is
                                                            ' Off.
                                                            Case "ExemptionGrandTotal"
                                                                Dim sprBtnCellType As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If XmlNodeGrandChild1.ChildNodes(KtaxCtr).InnerText = "" Then
                                                                    sprBtnCellType.Text = "Details"
                                                                Else
                                                                    sprBtnCellType.Text = Val(XmlNodeGrandChild1.ChildNodes(KtaxCtr).InnerText)
                                                                End If
                                                                ' Val of empty text is 0, so the cell Value is 0
                                                                ' whenever the caption reads "Details". Val also
                                                                ' reads only a leading number: "300x" becomes 300.
                                                                sprSTCGLand_Sheet1.Cells(11, CInt(intRepeatCounter) + 4).Value = Val(XmlNodeGrandChild1.ChildNodes(KtaxCtr).InnerText)
                                                                sprSTCGLand_Sheet1.Cells(11, CInt(intRepeatCounter) + 4).CellType = sprBtnCellType
                                                        End Select
                                                    Next KtaxCtr
                                                ' Row 12 of the sale's column takes the gain as raw
                                                ' text.
                                                Case "CapgainonAssets"
                                                    sprSTCGLand_Sheet1.Cells(12, CInt(intRepeatCounter) + 4).Text = XmlNodeGrandChild.ChildNodes(KPayCtr).InnerText
                                                ' A single dtSTCG_Land row is created for the whole
                                                ' TrnsfImmblPrprty element before its details are
                                                ' read, and it is added only after the loop. Every
                                                ' TrnsfImmblPrprtyDtls child therefore writes into
                                                ' that same row, and a field that appears again
                                                ' overwrites the earlier value.
                                                Case "TrnsfImmblPrprty"
                                                    Dim XmlNodeGrandChildT As XmlNode
                                                    XmlNodeGrandChildT = XmlNodeGrandChild.ChildNodes(KPayCtr)
                                                    Dim dr As DataRow
                                                    Dim XmlNodeGrandChild2T As XmlNode
                                                    dr = dtSTCG_Land.NewRow
                                                    dr.Item("AssesseeNo") = intAssesseeNo
                                                    dr.Item("AY") = strAY
                                                    ' The Description comes from the Tag of row 13 in
                                                    ' this sale's column. Col1 is again the 1-based sale
                                                    ' number.
                                                    dr.Item("Description") = sprSTCGLand_Sheet1.Cells.Get(13, CInt(intRepeatCounter) + 4).Tag
                                                    dr.Item("Col1") = CInt(intRepeatCounter) + 1
                                                    ' This reuses the Short counter declared for the
                                                    ' exemption loop; both loops reset it to 0 before
                                                    ' use.
                                                    For KtaxCtr = 0 To CShort(XmlNodeGrandChildT.ChildNodes.Count - 1)
                                                        Select Case XmlNodeGrandChildT.ChildNodes(KtaxCtr).Name.Replace(strVar, "")
                                                            Case "TrnsfImmblPrprtyDtls"
                                                                XmlNodeGrandChild2T = XmlNodeGrandChildT.ChildNodes(KtaxCtr)
                                                                For KCntr As Integer = 0 To XmlNodeGrandChild2T.ChildNodes.Count - 1
                                                                    Select Case XmlNodeGrandChild2T.ChildNodes(KCntr).Name.Replace(strVar, "")
                                                                        Case "NameOfBuyer"
                                                                            dr.Item("Col2") = XmlNodeGrandChild2T.ChildNodes(KCntr).InnerText
                                                                        Case "PANofBuyer"
                                                                            dr.Item("Col3") = XmlNodeGrandChild2T.ChildNodes(KCntr).InnerText
                                                                        Case "PercentageShare"
                                                                            dr.Item("Col4") = XmlNodeGrandChild2T.ChildNodes(KCntr).InnerText
                                                                        Case "Amount"
                                                                            dr.Item("Col5") = XmlNodeGrandChild2T.ChildNodes(KCntr).InnerText
                                                                        Case "AddressOfProperty"
                                                                            dr.Item("Col6") = XmlNodeGrandChild2T.ChildNodes(KCntr).InnerText
                                                                        Case "PinCode"
                                                                            dr.Item("Col7") = XmlNodeGrandChild2T.ChildNodes(KCntr).InnerText
                                                                    End Select
                                                                Next KCntr
                                                        End Select
                                                    Next KtaxCtr
                                                    ' The row is stamped and added even when no detail
                                                    ' child was found. In that case only AssesseeNo, AY,
                                                    ' Description, Col1 and ITRType are filled.
                                                    dr.Item("ITRType") = "ITR-5"
                                                    dtSTCG_Land.Rows.Add(dr)
                                            End Select
                                        Next KPayCtr
                                    End If
                                Next intRepeatCounter
                            End If
                        ' Slump sale values go through Val, so rows 1–3 hold numbers rather than
                        ' text. Non-numeric input such as "abc" stores 0.
                        Case "SlumpSaleInStcg"
                            For intRepeatCounter As Integer = 0 To CInt(XmlNodeChild.ChildNodes.Count - 1)
                                Select Case XmlNodeChild.ChildNodes(intRepeatCounter).Name.Replace(strVar, "")
                                    Case "FullConsideration"
                                        sprSTCG_Sheet1.Cells(1, c).Value = Val(XmlNodeChild.ChildNodes(intRepeatCounter).InnerText)
                                    Case "NetWorthOfDivision"
                                        sprSTCG_Sheet1.Cells(2, c).Value = Val(XmlNodeChild.ChildNodes(intRepeatCounter).InnerText)
                                    Case "CapgainonAssets"
                                        sprSTCG_Sheet1.Cells(3, c).Value = Val(XmlNodeChild.ChildNodes(intRepeatCounter).InnerText)
                                End Select
                            Next intRepeatCounter
                        ' Every equity entry writes to the same column c. If the XML holds more
                        ' than one EquityMFonSTT element, the last one processed wins.
                        Case "EquityMFonSTT"
                            Dim XmlNodeGrandChild1 As XmlNode
                            Dim XmlNodeGrandChild As XmlNode
                            Dim KtaxCtr As Integer
                            Dim KPayCtr As Integer
                            If XmlNodeChild.HasChildNodes Then
                                For intRepeatCounter As Integer = 0 To CInt(XmlNodeChild.ChildNodes.Count - 1)
                                    XmlNodeGrandChild = XmlNodeChild.ChildNodes(intRepeatCounter)
                                    If XmlNodeGrandChild IsNot Nothing Then
                                        Select Case XmlNodeGrandChild.Name.Replace(strVar, "")
                                            Case "MFSectionCode"
                                                ' Only two section codes are recognised. "1A" and
                                                ' "5AD1biip" become their display labels, and any
                                                ' other code clears row 4.
                                                Select Case XmlNodeGrandChild.InnerText
                                                    Case "1A"
                                                        sprSTCG_Sheet1.Cells(4, c).Text = "111A (For Others)"
                                                    Case "5AD1biip"
                                                        sprSTCG_Sheet1.Cells(4, c).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)"
                                                    Case Else
                                                        sprSTCG_Sheet1.Cells(4, c).Text = ""
                                                End Select
                                            ' The detail values fill rows 5 and 7–13 of column c.
                                            ' Row 6 is not written by this branch.
                                            Case "EquityMFonSTTDtls"
                                                If XmlNodeGrandChild.HasChildNodes Then
                                                    For KPayCtr = 0 To CInt(XmlNodeGrandChild.ChildNodes.Count - 1)
                                                        XmlNodeGrandChild1 = XmlNodeGrandChild.ChildNodes(KPayCtr)
                                                        Select Case XmlNodeGrandChild1.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                sprSTCG_Sheet1.Cells(5, d).Text = XmlNodeGrandChild1.InnerText
                                                            Case "DeductSec48"
                                                                ' The four cost components of DeductSec48 go to rows
                                                                ' 7–10 in the order acquisition, improvement,
                                                                ' transfer expense, total.
                                                                For KtaxCtr = 0 To CInt(XmlNodeGrandChild1.ChildNodes.Count - 1)
                                                                    Select Case XmlNodeGrandChild1.ChildNodes(KtaxCtr).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprSTCG_Sheet1.Cells(7, c).Text = XmlNodeGrandChild1.ChildNodes(KtaxCtr).InnerText
                                                                        Case "ImproveCost"
                                                                            sprSTCG_Sheet1.Cells(8, c).Text = XmlNodeGrandChild1.ChildNodes(KtaxCtr).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprSTCG_Sheet1.Cells(9, c).Text = XmlNodeGrandChild1.ChildNodes(KtaxCtr).InnerText
                                                                        Case "TotalDedn"
                                                                            sprSTCG_Sheet1.Cells(10, c).Text = XmlNodeGrandChild1.ChildNodes(KtaxCtr).InnerText
                                                                    End Select
                                                                Next KtaxCtr
                                                            Case "BalanceCG"
                                                                sprSTCG_Sheet1.Cells(11, c).Text = XmlNodeGrandChild1.InnerText
                                                            Case "LossSec94of7Or94of8"
                                                                ' ChildNodes(0) is the element's own text node, so
                                                                ' its InnerText is the element's value. An empty
                                                                ' element has no child, the access fails, and On
                                                                ' Error Resume Next leaves row 12 as it was. Row 13
                                                                ' below behaves the same way.
                                                                sprSTCG_Sheet1.Cells(12, c).Text = XmlNodeGrandChild1.ChildNodes(0).InnerText
                                                            Case "CapgainonAssets"
                                                                sprSTCG_Sheet1.Cells(13, c).Text = XmlNodeGrandChild1.ChildNodes(0).InnerText
                                                        End Select
                                                    Next KPayCtr
                                                End If
                                        End Select
                                    End If
                                Next intRepeatCounter
                            End If
                        ' These two values are stored through Value as raw strings, with no Val
                        ' conversion, unlike the slump sale rows.
                        Case "NRITransacSec48Dtl"
                            For intRepeatCounter As Integer = 0 To CInt(XmlNodeChild.ChildNodes.Count - 1)
                                Select Case XmlNodeChild.ChildNodes(intRepeatCounter).Name.Replace(strVar, "")
                                    Case "NRItaxSTTPaid"
                                        sprSTCG_Sheet1.Cells(15, c).Value = XmlNodeChild.ChildNodes(intRepeatCounter).InnerText
                                    Case "NRItaxSTTNotPaid"
                                        sprSTCG_Sheet1.Cells(16, c).Value = XmlNodeChild.ChildNodes(intRepeatCounter).InnerText
                                End Select
                            Next intRepeatCounter
                        ' Rows 19–31 of column c take this section, with row 24 left unwritten.
                        ' The layout matches SaleOnOtherAssets, which sits 15 rows lower.
                        Case "NRISecur115AD"
                            If XmlNodeChild.HasChildNodes Then
                                Dim XmlNodeGrandChild As XmlNode
                                For intRepeatCounter As Integer = 0 To CInt(XmlNodeChild.ChildNodes.Count - 1)
                                    XmlNodeGrandChild = XmlNodeChild.ChildNodes(intRepeatCounter)
                                    If XmlNodeGrandChild IsNot Nothing Then
                                        ' After the loop this holds the index of the last child
                                        ' visited. An NRISecur115AD element with 9 children leaves
                                        ' 8, and NRICgDTAA will start writing sprSTCG4 at row 8.
                                        ' If NRICgDTAA is processed first, or this section is
                                        ' absent, it starts at row 0.
                                        ShortTermCounter30 = intRepeatCounter
                                        Select Case XmlNodeGrandChild.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprSTCG_Sheet1.Cells(19, c).Text = XmlNodeGrandChild.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(20, c).Text = XmlNodeGrandChild.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(21, c).Text = XmlNodeGrandChild.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(22, c).Text = XmlNodeGrandChild.InnerText
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(23, c).Text = XmlNodeGrandChild.InnerText
                                            Case "DeductSec48"
                                                ' The cost breakdown goes to rows 25–28, in the same
                                                ' order as the equity breakdown at rows 7–10.
                                                For intRepeatCounter1 As Integer = 0 To CInt(XmlNodeGrandChild.ChildNodes.Count - 1)
                                                    Select Case XmlNodeGrandChild.ChildNodes(intRepeatCounter1).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(25, c).Text = XmlNodeGrandChild.ChildNodes(intRepeatCounter1).InnerText
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(26, c).Text = XmlNodeGrandChild.ChildNodes(intRepeatCounter1).InnerText
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(27, c).Text = XmlNodeGrandChild.ChildNodes(intRepeatCounter1).InnerText
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(28, c).Text = XmlNodeGrandChild.ChildNodes(intRepeatCounter1).InnerText
                                                    End Select
                                                Next intRepeatCounter1
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(29, c).Text = XmlNodeGrandChild.InnerText
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(30, c).Text = XmlNodeGrandChild.InnerText
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(31, c).Text = XmlNodeGrandChild.InnerText
                                        End Select
                                    End If
                                Next intRepeatCounter
                            End If
                        ' Rows 34–48 of column c take this section. Row 39 is skipped, and rows
                        ' 46–47 add the deemed gain and the exemption total that the NRI layout
                        ' lacks.
                        Case "SaleOnOtherAssets"
                            If XmlNodeChild.HasChildNodes Then
                                Dim XmlNodeGrandChild As XmlNode

                                For intRepeatCounter As Integer = 0 To CInt(XmlNodeChild.ChildNodes.Count - 1)
                                    XmlNodeGrandChild = XmlNodeChild.ChildNodes(intRepeatCounter)
                                    If XmlNodeGrandChild IsNot Nothing Then
                                        ShortTermCounter1 = intRepeatCounter
                                        Select Case XmlNodeGrandChild.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprSTCG_Sheet1.Cells(34, c).Text = XmlNodeGrandChild.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(35, c).Text = XmlNodeGrandChild.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(36, c).Text = XmlNodeGrandChild.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(37, c).Text = XmlNodeGrandChild.InnerText
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(38, c).Text = XmlNodeGrandChild.InnerText
                                            Case "DeductSec48"
                                                For intRepeatCounter1 As Integer = 0 To CInt(XmlNodeGrandChild.ChildNodes.Count - 1)
                                                    Select Case XmlNodeGrandChild.ChildNodes(intRepeatCounter1).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(40, c).Text = XmlNodeGrandChild.ChildNodes(intRepeatCounter1).InnerText
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(41, c).Text = XmlNodeGrandChild.ChildNodes(intRepeatCounter1).InnerText
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(42, c).Text = XmlNodeGrandChild.ChildNodes(intRepeatCounter1).InnerText
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(43, c).Text = XmlNodeGrandChild.ChildNodes(intRepeatCounter1).InnerText
                                                    End Select
                                                Next intRepeatCounter1
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(44, c).Text = XmlNodeGrandChild.InnerText
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(45, c).Text = XmlNodeGrandChild.InnerText
                                            Case "DeemedStcgOnAssets"
                                                sprSTCG_Sheet1.Cells(46, c).Text = XmlNodeGrandChild.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If XmlNodeGrandChild.HasChildNodes Then
                                                    Dim XmlNodeGrandChild1 As XmlNode
                                                    For KPayCtr As Integer = 0 To CInt(XmlNodeGrandChild.ChildNodes.Count - 1)
                                                        XmlNodeGrandChild1 = XmlNodeGrandChild.ChildNodes(KPayCtr)
                                                        Select Case XmlNodeGrandChild1.Name.Replace(strVar, "")
                                                            ' Each detail element with children becomes one
                                                            ' dtSTCG_6FDed row. Unlike the land table, there is
                                                            ' no sale number here, so the section code goes in
                                                            ' Col1 and the amount in Col2. An empty detail
                                                            ' element adds no row.
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                If XmlNodeGrandChild1.HasChildNodes Then
                                                                    Dim dr As DataRow
                                                                    dr = dtSTCG_6FDed.NewRow
                                                                    dr.Item("AssesseeNo") = intAssesseeNo
                                                                    dr.Item("AY") = strAY
                                                                    ' The Description is the Tag of row 47, the same
                                                                    ' cell that receives the exemption total button
                                                                    ' below.
                                                                    dr.Item("Description") = sprSTCG_Sheet1.Cells.Get(47, c).Tag
                                                                    Dim KCntr As Short
                                                                    For KCntr = 0 To CShort(XmlNodeGrandChild1.ChildNodes.Count - 1)
                                                                        Select Case XmlNodeGrandChild1.ChildNodes(KCntr).Name.Replace(strVar, "")
                                                                            Case "ExemptionSecCode"
                                                                                dr.Item("Col1") = XmlNodeGrandChild1.ChildNodes(KCntr).InnerText
                                                                            Case "ExemptionAmount"
                                                                                dr.Item("Col2") = XmlNodeGrandChild1.ChildNodes(KCntr).InnerText
                                                                        End Select
                                                                    Next KCntr
                                                                    dr.Item("ITRType") = "ITR-5"
                                                                    dtSTCG_6FDed.Rows.Add(dr)
                                                                End If
                                                            ' This works the same as the land exemption total,
                                                            ' but on row 47 of column c. An empty total shows
                                                            ' "Details" with Value 0, and a numeric total shows
                                                            ' its parsed value.
                                                            Case "ExemptionGrandTotal"
                                                                Dim sprBtnCellType As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If XmlNodeGrandChild1.InnerText = "" Then
                                                                    sprBtnCellType.Text = "Details"
                                                                Else
                                                                    sprBtnCellType.Text = Val(XmlNodeGrandChild1.InnerText)
                                                                End If
                                                                sprSTCG_Sheet1.Cells(47, c).Value = Val(XmlNodeGrandChild1.InnerText)
                                                                sprSTCG_Sheet1.Cells(47, c).CellType = sprBtnCellType

                                                        End Select
                                                    Next KPayCtr
                                                End If
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(48, c).Text = XmlNodeGrandChild.InnerText
                                        End Select
                                    End If
                                Next intRepeatCounter
                            End If
                        ' "Y" and "N" become Yes and No. Any other text, including an empty
                        ' element, is shown as "NA".
                        Case "UnutilizedStcgFlag"
                            If XmlNodeChild.InnerText = "Y" Then
                                sprSTCG_Sheet1.Cells(49, c).Text = "Yes"
                            ElseIf XmlNodeChild.InnerText = "N" Then
                                sprSTCG_Sheet1.Cells(49, c).Text = "No"
                            Else
                                sprSTCG_Sheet1.Cells(49, c).Text = "NA"
                            End If
                        ' Each child is one earlier-year record and becomes one dtSTCG_DeemedCG
                        ' row, described by the Tag of row 50. The unutilised amounts are summed
                        ' for the row 50 button. For example, entries of 1000 and 2500 give 3500.
                        Case "UnutilizedCg"
                            If XmlNodeChild.HasChildNodes Then
                                Dim DeemedSTCG As Double = 0
                                For intRepeatCounter10 As Integer = 0 To CInt(XmlNodeChild.ChildNodes.Count - 1)
                                    ShortTermCounter = intRepeatCounter10
                                    Dim XmlNodeGrandChild As XmlNode = XmlNodeChild.ChildNodes(intRepeatCounter10)
                                    Dim dr As DataRow = dtSTCG_DeemedCG.NewRow
                                    dr.Item("AssesseeNo") = intAssesseeNo
                                    dr.Item("AY") = strAY
                                    dr.Item("Description") = sprSTCG_Sheet1.Cells.Get(50, c).Tag
                                    ' The five fields map to Col1–Col5 by name. A missing field
                                    ' leaves its column at the table default, and every record is
                                    ' added even if none of the names matched.
                                    For intRepeatCounter As Integer = 0 To CInt(XmlNodeGrandChild.ChildNodes.Count - 1)
                                        Select Case XmlNodeGrandChild.ChildNodes(intRepeatCounter).Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                dr.Item("Col1") = XmlNodeGrandChild.ChildNodes(intRepeatCounter).InnerText
                                            Case "SectionClmd"
                                                dr.Item("Col2") = XmlNodeGrandChild.ChildNodes(intRepeatCounter).InnerText
                                            Case "YrInWhichAssetAcq"
                                                dr.Item("Col3") = XmlNodeGrandChild.ChildNodes(intRepeatCounter).InnerText
                                            Case "AmtUtilized"
                                                dr.Item("Col4") = XmlNodeGrandChild.ChildNodes(intRepeatCounter).InnerText
                                            Case "AmtUnutilized"
                                                dr.Item("Col5") = XmlNodeGrandChild.ChildNodes(intRepeatCounter).InnerText
                                                ' Val turns a non-numeric amount into 0, so that
                                                ' record adds nothing to the total even though its
                                                ' raw text is still stored in Col5.
                                                DeemedSTCG = DeemedSTCG + Val(XmlNodeGrandChild.ChildNodes(intRepeatCounter).InnerText)
                                        End Select
                                    Next intRepeatCounter
                                    dr.Item("ITRType") = "ITR-5"
                                    dtSTCG_DeemedCG.Rows.Add(dr)
                                Next intRepeatCounter10
                                Dim sprBtnCellType As New FarPoint.Win.Spread.CellType.ButtonCellType
                                ' A non-zero total sets both the caption and the Value. A zero
                                ' total shows "Details" and leaves the cell Value untouched.
                                ' Amounts that cancel, such as 500 and -500, also give "Details".
                                If DeemedSTCG <> 0 Then
                                    sprBtnCellType.Text = DeemedSTCG
                                    sprSTCG_Sheet1.Cells(50, c).Value = DeemedSTCG
                                    sprSTCG_Sheet1.Cells(50, c).CellType = sprBtnCellType
                                Else
                                    sprBtnCellType.Text = "Details"
                                    sprSTCG_Sheet1.Cells(50, c).CellType = sprBtnCellType
                                End If
                            End If
                        ' Rows 51–56 take these single values as raw text, in the order of the
                        ' Cases below.
                        Case "AmtDeemedStcg"
                            sprSTCG_Sheet1.Cells(51, c).Text = XmlNodeChild.InnerText
                        Case "TotalAmtDeemedStcg"
                            sprSTCG_Sheet1.Cells(52, c).Text = XmlNodeChild.InnerText
                        Case "PassThrIncNatureSTCG"
                            sprSTCG_Sheet1.Cells(53, c).Text = XmlNodeChild.InnerText
                        Case "PassThrIncNatureSTCG15Per"
                            sprSTCG_Sheet1.Cells(54, c).Text = XmlNodeChild.InnerText
                        Case "PassThrIncNatureSTCG30Per"
                            sprSTCG_Sheet1.Cells(55, c).Text = XmlNodeChild.InnerText
                        Case "PassThrIncNatureSTCGAppRate"
                            sprSTCG_Sheet1.Cells(56, c).Text = XmlNodeChild.InnerText
                        ' Each NRICgDTAA child becomes one sprSTCG4 row, starting at
                        ' ShortTermCounter30 and moving down one row per child. Columns 0–9 hold
                        ' the fields.
                        Case "NRICgDTAA"
                            Dim XmlNodeGrand As XmlNode
                            If XmlNodeChild.HasChildNodes Then
                                For intRepeatCounter As Integer = 0 To CInt(XmlNodeChild.ChildNodes.Count - 1)
                                    XmlNodeGrand = XmlNodeChild.ChildNodes(intRepeatCounter)
                                    Dim XmlNodeGrandChild As XmlNode
                                    ' The sheet grows by one row only when the target row does not
                                    ' exist yet. For example, RowCount 3 with the counter at 3
                                    ' becomes 4 rows, and row 3 is filled.
                                    If sprSTCG4_Sheet1.RowCount <= ShortTermCounter30 Then
                                        sprSTCG4_Sheet1.RowCount += 1
                                    End If
                                    For intRepeatCounter1 As Integer = 0 To CInt(XmlNodeGrand.ChildNodes.Count - 1)
                                        XmlNodeGrandChild = XmlNodeGrand.ChildNodes(intRepeatCounter1)
                                        Select Case XmlNodeGrandChild.Name.Replace(strVar, "")
                                            Case "DTAAamt"
                                                ' XmlNodeGrand.ChildNodes(intRepeatCounter1) is the
                                                ' same node as XmlNodeGrandChild, so each field
                                                ' writes its own text.
                                                sprSTCG4_Sheet1.Cells(ShortTermCounter30, 0).Text = XmlNodeGrand.ChildNodes(intRepeatCounter1).InnerText
                                            Case "ItemNoincl"
                                                sprSTCG4_Sheet1.Cells(ShortTermCounter30, 1).Text = XmlNodeGrand.ChildNodes(intRepeatCounter1).InnerText
                                            Case "CountryName"
                                                sprSTCG4_Sheet1.Cells(ShortTermCounter30, 2).Text = XmlNodeGrand.ChildNodes(intRepeatCounter1).InnerText
                                            Case "CountryCode"
                                                sprSTCG4_Sheet1.Cells(ShortTermCounter30, 3).Text = XmlNodeGrand.ChildNodes(intRepeatCounter1).InnerText
                                            Case "DTAAarticle"
                                                sprSTCG4_Sheet1.Cells(ShortTermCounter30, 4).Text = XmlNodeGrand.ChildNodes(intRepeatCounter1).InnerText
                                            Case "RateAsPerTreaty"
                                                sprSTCG4_Sheet1.Cells(ShortTermCounter30, 5).Text = XmlNodeGrand.ChildNodes(intRepeatCounter1).InnerText
                                            Case "TaxRescertifiedFlag"
                                                ' Only "Y" shows Yes; anything else, including empty
                                                ' text, shows No, with no "NA" case as in row 49.
                                                ' IIf returns Object, which is accepted because
                                                ' Option Strict is Off.
                                                sprSTCG4_Sheet1.Cells(ShortTermCounter30, 6).Text = IIf(XmlNodeGrand.ChildNodes(intRepeatCounter1).InnerText = "Y", "Yes", "No")
                                            Case "SecITAct"
                                                sprSTCG4_Sheet1.Cells(ShortTermCounter30, 7).Text = XmlNodeGrand.ChildNodes(intRepeatCounter1).InnerText
                                            Case "RateAsPerITAct"
                                                sprSTCG4_Sheet1.Cells(ShortTermCounter30, 8).Text = XmlNodeGrand.ChildNodes(intRepeatCounter1).InnerText
                                            Case "ApplicableRate"
                                                sprSTCG4_Sheet1.Cells(ShortTermCounter30, 9).Text = XmlNodeGrand.ChildNodes(intRepeatCounter1).InnerText
                                        End Select
                                    Next intRepeatCounter1
                                    ' Moving the counter after each child places the next DTAA
                                    ' record on the following row. Because the variable lives for
                                    ' the whole method, a later NRICgDTAA element continues below
                                    ' the earlier rows.
                                    ShortTermCounter30 = ShortTermCounter30 + 1
                                Next intRepeatCounter
                            End If
                        ' The two DTAA totals go straight into their text boxes as raw text.
                        Case "TotalAmtNotTaxUsDTAAStcg"
                            txtSTCGNotChargeableToTaxDTAA.Text = XmlNodeChild.InnerText
                        Case "TotalAmtTaxUsDTAAStcg"
                            txtSTCGSpecialRateIndiaDTAA.Text = XmlNodeChild.InnerText
                        ' The overall total is written twice: to the text box and to row 58 of
                        ' column c.
                        Case "TotalSTCG"
                            txtTotalSTCG.Text = XmlNodeChild.InnerText
                            sprSTCG_Sheet1.Cells(58, c).Text = XmlNodeChild.InnerText
                    End Select
                End If
            Next intChildNodes
        End If
	End Sub
End Class
