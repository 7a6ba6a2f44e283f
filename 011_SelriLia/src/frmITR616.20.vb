' Reads the long-term capital gain section of a return XML document into this form's spread
' sheets. The one method finds the first LongTermCapGain element and walks its children in
' document order. For each child it strips the strVar prefix from the name and matches the bare
' name, writing values through Val into fixed rows of sprLTCG_Sheet1. Single-entry sections go to
' column 4, while repeated proviso and section 112/115 detail blocks fill consecutive columns
' starting at 4. Exemption details and repeated rows go to the sprDeduct sheets, and four LTCG
' button click handlers are then called on the filled sheets.
Imports System.Xml
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the LTCG grid from xmldoc; strVar is the element name prefix and nsmgr must resolve it
    ''' for the XPath lookup. Existing cell contents are not cleared, so any cell the XML does not
    ''' reach keeps its earlier value.
    ''' </summary>
    Private Sub ImportLongTermCapGainITR6(ByVal xmldoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error resumes at the next statement. For example, a DeductSec48 with only
        ' three children makes ChildNodes(3) Nothing, and reading its InnerText fails. Only that
        ' one cell write is skipped, and the import carries on.
        On Error Resume Next
        ' Column used by every section that holds a single entry; it never changes in this method.
        Dim Col As Integer = 4
        ' Next free column for Proviso112Applicabledtls blocks. It is not reset between
        ' Proviso112Applicable elements, so a second such element continues to the right of the
        ' first.
        Dim ProvisoCol1 As Integer = Col
        ' Next free column for NRIOnSec112and115Dtls blocks; it is reset to 4 each time an
        ' NRIOnSec112and115 element is met.
        Dim ProvisoCol2 As Integer = Col
        Dim LTCGNode As XmlNode
        Dim chldnodes As XmlNode
        ' The "//" XPath returns the first matching element anywhere in the document, so only one
        ' LongTermCapGain section is ever imported.
        LTCGNode = xmldoc.SelectSingleNode("//" & strVar & "LongTermCapGain", nsmgr)
        If LTCGNode Is Nothing Then
            ' With no section the method leaves before the button handlers at the end are called.
            Exit Sub
        End If
        If LTCGNode.HasChildNodes Then
            Dim i As Integer
            ' Children are processed in document order. A repeated section writes to the same
            ' cells as the first one, so the later values win.
            For i = 0 To LTCGNode.ChildNodes.Count - 1
                chldnodes = LTCGNode.ChildNodes(i)
                If chldnodes IsNot Nothing Then
                    ' The prefix is removed so the bare element name can be matched. A name not
                    ' listed below matches no case and is ignored.
                    Select Case chldnodes.Name.Replace(strVar, "")
                        ' Land and building sale fills rows 2 to 12 of column 4. Val turns text
                        ' such as "1500" into 1500, and empty or non-numeric text into 0.
                        Case "SaleofLandBuild"
                            If chldnodes.HasChildNodes Then
                                Dim x As Integer
                                Dim childchldnode As XmlNode
                                For x = 0 To chldnodes.ChildNodes.Count - 1
                                    childchldnode = chldnodes.ChildNodes(x)
                                    If childchldnode IsNot Nothing Then
                                        Select Case childchldnode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(2, Col).Value = Val(childchldnode.InnerText)
                                            Case "PropertyValuation"
                                                sprLTCG_Sheet1.Cells(3, Col).Value = Val(childchldnode.InnerText)
                                            Case "FullConsideration50C"
                                                sprLTCG_Sheet1.Cells(4, Col).Value = Val(childchldnode.InnerText)
                                            Case "DeductSec48"
                                                ' The four Section 48 deductions are read by
                                                ' position rather than by name, into rows 6 to 9.
                                                ' The child order in the XML therefore decides which
                                                ' row each value lands in.
                                                sprLTCG_Sheet1.Cells(6, Col).Value = Val(childchldnode.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(7, Col).Value = Val(childchldnode.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(8, Col).Value = Val(childchldnode.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(9, Col).Value = Val(childchldnode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(10, Col).Value = Val(childchldnode.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                ' Each ExemptionOrDednUs54Dtls child goes to
                                                ' sprDeduct1_Sheet1 through ImportCGDeduction. The
                                                ' grand total becomes a button cell in row 11.
                                                If childchldnode.HasChildNodes Then
                                                    Dim y As Integer
                                                    Dim z As XmlNode
                                                    For y = 0 To childchldnode.ChildNodes.Count - 1
                                                        z = childchldnode.ChildNodes(y)
                                                        Select Case z.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' y is the child's position among all children of
                                                                ' ExemptionOrDednUs54. A non-detail sibling placed
                                                                ' before a detail therefore shifts the index that is
                                                                ' passed on.
                                                                ImportCGDeduction(sprDeduct1_Sheet1, y, strVar, z)
                                                            Case "ExemptionGrandTotal"
                                                                ' The button caption shows the total, or "Details"
                                                                ' when the element is empty. For example, "25000"
                                                                ' gives a caption of 25000, while the cell value for
                                                                ' empty text is Val("") = 0.
                                                                Dim btnDeduct As New ButtonCellType
                                                                If z.InnerText = String.Empty Then
                                                                    btnDeduct.Text = "Details"
                                                                Else
                                                                    btnDeduct.Text = Val(z.InnerText)
                                                                End If

                                                                sprLTCG_Sheet1.Cells(11, Col).Value = Val(z.InnerText)
                                                                sprLTCG_Sheet1.Cells(11, Col).CellType = btnDeduct
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' If no exemption total filled row 11 before the
                                                ' gain element, row 11 is set to 0 so the deduction
                                                ' row is not left blank. This relies on
                                                ' ExemptionOrDednUs54 coming before CapgainonAssets
                                                ' in the XML.
                                                If sprLTCG_Sheet1.Cells(11, Col).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(11, Col).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(12, Col).Text = Val(childchldnode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Slump sale fills rows 14 to 18. Here only the first child of
                        ' ExemptionOrDednUs54 is read, as one amount in row 17, with no detail
                        ' sheet.
                        Case "SlumpSaleInLtcg"
                            If chldnodes.HasChildNodes Then
                                Dim x As Integer
                                Dim childchldnode As XmlNode
                                For x = 0 To chldnodes.ChildNodes.Count - 1
                                    childchldnode = chldnodes.ChildNodes(x)
                                    If childchldnode IsNot Nothing Then
                                        Select Case childchldnode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(14, Col).Value = Val(childchldnode.InnerText)
                                            Case "NetWorthOfDivision"
                                                sprLTCG_Sheet1.Cells(15, Col).Value = Val(childchldnode.InnerText)
                                            Case "SlumpBalance"
                                                sprLTCG_Sheet1.Cells(16, Col).Value = Val(childchldnode.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                sprLTCG_Sheet1.Cells(17, Col).Value = Val(childchldnode.ChildNodes(0).InnerText)
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(18, Col).Value = Val(childchldnode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Bond and debenture sale fills rows 20 to 28, with the four Section 48
                        ' deductions by position in rows 22 to 25.
                        Case "SaleofBondsDebntr"
                            If chldnodes.HasChildNodes Then
                                Dim x As Integer
                                Dim childchldnode As XmlNode
                                For x = 0 To chldnodes.ChildNodes.Count - 1
                                    childchldnode = chldnodes.ChildNodes(x)
                                    If childchldnode IsNot Nothing Then
                                        Select Case childchldnode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(20, Col).Value = Val(childchldnode.InnerText)
                                            Case "DeductSec48"
                                                sprLTCG_Sheet1.Cells(22, Col).Value = Val(childchldnode.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(23, Col).Value = Val(childchldnode.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(24, Col).Value = Val(childchldnode.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(25, Col).Value = Val(childchldnode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(26, Col).Value = Val(childchldnode.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                sprLTCG_Sheet1.Cells(27, Col).Value = Val(childchldnode.ChildNodes(0).InnerText)
                                            Case "CapgainonAssets"
                                                ' Same zero fill as for land and building: a missing
                                                ' exemption in row 27 becomes 0 once the gain is
                                                ' present.
                                                If sprLTCG_Sheet1.Cells(27, Col).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(27, Col).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(28, Col).Value = Val(childchldnode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Each Proviso112Applicabledtls block with children takes its own column
                        ' in rows 30 to 38. For example, three blocks fill columns 4, 5 and 6.
                        Case "Proviso112Applicable"
                            If chldnodes.HasChildNodes Then
                                Dim x As Integer
                                Dim childchldnode As XmlNode
                                For x = 0 To chldnodes.ChildNodes.Count - 1
                                    childchldnode = chldnodes.ChildNodes(x)
                                    If childchldnode IsNot Nothing Then
                                        Select Case childchldnode.Name.Replace(strVar, "")
                                            Case "Proviso112SectionCode"

                                            Case "Proviso112Applicabledtls"
                                                If childchldnode.HasChildNodes Then
                                                    Dim m As Integer
                                                    Dim n As XmlNode
                                                    For m = 0 To childchldnode.ChildNodes.Count - 1
                                                        n = childchldnode.ChildNodes(m)
                                                        Select Case n.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(30, ProvisoCol1).Value = Val(n.InnerText)
                                                            Case "DeductSec48"
                                                                sprLTCG_Sheet1.Cells(32, ProvisoCol1).Value = Val(n.ChildNodes(0).InnerText)
                                                                sprLTCG_Sheet1.Cells(33, ProvisoCol1).Value = Val(n.ChildNodes(1).InnerText)
                                                                sprLTCG_Sheet1.Cells(34, ProvisoCol1).Value = Val(n.ChildNodes(2).InnerText)
                                                                sprLTCG_Sheet1.Cells(35, ProvisoCol1).Value = Val(n.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(36, ProvisoCol1).Value = Val(n.InnerText)
                                                            Case "ExemptionOrDednUs54"
                                                                sprLTCG_Sheet1.Cells(37, ProvisoCol1).Value = Val(n.ChildNodes(0).InnerText)
                                                            Case "CapgainonAssets"
                                                                If sprLTCG_Sheet1.Cells(37, ProvisoCol1).Text = "" Then
                                                                    sprLTCG_Sheet1.Cells(37, ProvisoCol1).Value = 0
                                                                End If
                                                                sprLTCG_Sheet1.Cells(38, ProvisoCol1).Value = Val(n.InnerText)
                                                        End Select
                                                    Next
                                                    ' The column advances only for a block that had
                                                    ' children, so an empty block does not leave a gap
                                                    ' column.
                                                    ProvisoCol1 += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' The Section 48 proviso for non-residents writes three single values into
                        ' rows 40 to 42 of column 4.
                        Case "NRIProvisoSec48"
                            If chldnodes.HasChildNodes Then
                                Dim m As Integer
                                Dim n As XmlNode
                                For m = 0 To chldnodes.ChildNodes.Count - 1
                                    n = chldnodes.ChildNodes(m)
                                    If n IsNot Nothing Then
                                        Select Case n.Name.Replace(strVar, "")
                                            Case "LTCGWithoutBenefit"
                                                sprLTCG_Sheet1.Cells(40, Col).Value = Val(n.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                sprLTCG_Sheet1.Cells(41, Col).Value = Val(n.ChildNodes(0).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(42, Col).Value = Val(n.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "NRIOnSec112and115"
                            ' Each NRIOnSec112and115 element starts again at column 4, so a second
                            ' such element overwrites the first one's columns.
                            ProvisoCol2 = 4
                            If chldnodes.HasChildNodes Then
                                Dim m As Integer
                                Dim n As XmlNode
                                For m = 0 To chldnodes.ChildNodes.Count - 1
                                    n = chldnodes.ChildNodes(m)
                                    If n IsNot Nothing Then
                                        Select Case n.Name.Replace(strVar, "")
                                            Case "NRIOnSec112and115Dtls"
                                                If n.HasChildNodes Then
                                                    Dim x As Integer
                                                    Dim childchldnode As XmlNode
                                                    For x = 0 To n.ChildNodes.Count - 1
                                                        childchldnode = n.ChildNodes(x)
                                                        Select Case childchldnode.Name.Replace(strVar, "")
                                                            Case "SectionCode"
                                                                ' The section code is kept as raw text without Val,
                                                                ' because it is a code and not an amount.
                                                                sprLTCG_Sheet1.Cells(43, ProvisoCol2).Value = childchldnode.InnerText
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(44, ProvisoCol2).Text = Val(childchldnode.InnerText)
                                                            Case "DeductSec48"
                                                                sprLTCG_Sheet1.Cells(46, ProvisoCol2).Text = Val(childchldnode.ChildNodes(0).InnerText)
                                                                sprLTCG_Sheet1.Cells(47, ProvisoCol2).Text = Val(childchldnode.ChildNodes(1).InnerText)
                                                                sprLTCG_Sheet1.Cells(48, ProvisoCol2).Text = Val(childchldnode.ChildNodes(2).InnerText)
                                                                sprLTCG_Sheet1.Cells(49, ProvisoCol2).Text = Val(childchldnode.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(50, ProvisoCol2).Value = Val(childchldnode.InnerText)
                                                            Case "ExemptionOrDednUs54"
                                                                sprLTCG_Sheet1.Cells(51, ProvisoCol2).Value = Val(childchldnode.ChildNodes(0).InnerText)
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(52, ProvisoCol2).Text = Val(childchldnode.InnerText)
                                                        End Select
                                                    Next
                                                    ' One column per details block with children: block
                                                    ' one goes to column 4, block two to column 5, and
                                                    ' so on, across rows 43 to 52.
                                                    ProvisoCol2 += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' Sale of other assets fills rows 55 to 63. Its exemption details go to
                        ' sprDeduct2_Sheet1, with the grand total as a button in row 62.
                        Case "SaleofAssetNA"
                            If chldnodes.HasChildNodes Then
                                Dim m As Integer
                                Dim n As XmlNode
                                For m = 0 To chldnodes.ChildNodes.Count - 1
                                    n = chldnodes.ChildNodes(m)
                                    If n IsNot Nothing Then
                                        Select Case n.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(55, Col).Value = Val(n.InnerText)
                                            Case "DeductSec48"
                                                sprLTCG_Sheet1.Cells(57, Col).Value = Val(n.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(58, Col).Value = Val(n.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(59, Col).Value = Val(n.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(60, Col).Value = Val(n.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(61, Col).Value = Val(n.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If n.HasChildNodes Then
                                                    Dim x As Integer
                                                    Dim childchldnode As XmlNode
                                                    For x = 0 To n.ChildNodes.Count - 1
                                                        childchldnode = n.ChildNodes(x)
                                                        Select Case childchldnode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' x is the position among the children of
                                                                ' ExemptionOrDednUs54, as in the land and building
                                                                ' branch.
                                                                ImportCGDeduction(sprDeduct2_Sheet1, x, strVar, childchldnode)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btnDeduct As New ButtonCellType
                                                                If childchldnode.InnerText = String.Empty Then
                                                                    btnDeduct.Text = "Details"
                                                                Else
                                                                    btnDeduct.Text = Val(childchldnode.InnerText)
                                                                End If

                                                                sprLTCG_Sheet1.Cells(62, Col).Value = Val(childchldnode.InnerText)
                                                                sprLTCG_Sheet1.Cells(62, Col).CellType = btnDeduct
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(63, Col).Value = Val(n.InnerText)

                                        End Select
                                    End If
                                Next
                            End If
                        ' Maps the flag to row 64: "Y" gives Yes, "N" gives No, and anything else,
                        ' including empty text, gives NA.
                        Case "UnutilizedLtcgFlag"
                            If chldnodes.InnerText = "Y" Then
                                sprLTCG_Sheet1.Cells(64, Col).Text = "Yes"
                            ElseIf chldnodes.InnerText = "N" Then
                                sprLTCG_Sheet1.Cells(64, Col).Text = "No"
                            Else
                                sprLTCG_Sheet1.Cells(64, Col).Text = "NA"
                            End If
                        ' Each child of UnutilizedCg becomes one row of sprDeduct7_Sheet1,
                        ' starting at row 0, with five values read by position.
                        Case "UnutilizedCg"
                            If chldnodes.HasChildNodes Then
                                Dim d As Integer = 0
                                Dim m As Integer
                                Dim n As XmlNode
                                For m = 0 To chldnodes.ChildNodes.Count - 1
                                    n = chldnodes.ChildNodes(m)
                                    ' A row is added whenever d reaches the last row, so one empty
                                    ' row always stays after the last filled one. For example,
                                    ' with RowCount 1, d = 0 grows the sheet to 2 rows, and row 0
                                    ' is written while row 1 stays empty.
                                    If d >= sprDeduct7_Sheet1.RowCount - 1 Then
                                        sprDeduct7_Sheet1.RowCount += 1
                                    End If
                                    ' The first three values are stored as text as given; the last
                                    ' two are converted with Val as amounts.
                                    sprDeduct7_Sheet1.Cells(d, 0).Text = n.ChildNodes(0).InnerText
                                    sprDeduct7_Sheet1.Cells(d, 1).Text = n.ChildNodes(1).InnerText
                                    sprDeduct7_Sheet1.Cells(d, 2).Text = n.ChildNodes(2).InnerText
                                    sprDeduct7_Sheet1.Cells(d, 3).Value = Val(n.ChildNodes(3).InnerText)
                                    sprDeduct7_Sheet1.Cells(d, 4).Value = Val(n.ChildNodes(4).InnerText)
                                    d += 1
                                Next
                            End If
                        ' Deemed LTCG amount goes to row 66 and its total to row 67, both in
                        ' column 4.
                        Case "AmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(66, Col).Value = Val(chldnodes.InnerText)
                        Case "TotalAmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(67, Col).Text = Val(chldnodes.InnerText)
                        ' Each DTAA entry becomes one row of sprDeduct8_Sheet1 and grows it the
                        ' same way as sprDeduct7. Five text columns are followed by one amount
                        ' converted with Val.
                        Case "NRICgDTAA"
                            If chldnodes.HasChildNodes Then
                                Dim d As Integer = 0
                                Dim m As Integer
                                Dim n As XmlNode
                                For m = 0 To chldnodes.ChildNodes.Count - 1
                                    n = chldnodes.ChildNodes(m)
                                    If d >= sprDeduct8_Sheet1.RowCount - 1 Then
                                        sprDeduct8_Sheet1.RowCount += 1
                                    End If
                                    sprDeduct8_Sheet1.Cells(d, 0).Text = n.ChildNodes(0).InnerText
                                    sprDeduct8_Sheet1.Cells(d, 1).Text = n.ChildNodes(1).InnerText
                                    sprDeduct8_Sheet1.Cells(d, 2).Text = n.ChildNodes(2).InnerText
                                    sprDeduct8_Sheet1.Cells(d, 3).Text = n.ChildNodes(3).InnerText
                                    sprDeduct8_Sheet1.Cells(d, 4).Text = n.ChildNodes(4).InnerText
                                    sprDeduct8_Sheet1.Cells(d, 5).Value = Val(n.ChildNodes(5).InnerText)
                                    d += 1
                                Next
                            End If
                        ' The DTAA tax total goes to row 68 of column 4.
                        Case "TotalAmtTaxUsDTAALtcg"
                            sprLTCG_Sheet1.Cells(68, Col).Text = Val(chldnodes.InnerText)
                        ' The overall total is written to row 69 and also shown in txtTotalLTCG.
                        Case "TotalLTCG"
                            sprLTCG_Sheet1.Cells(69, Col).Text = Val(chldnodes.InnerText)
                            ' The text box gets the Val result, so empty text shows 0.
                            txtTotalLTCG.Text = Val(chldnodes.InnerText)
                    End Select
                End If
            Next
        End If
        ' The four click handlers are called directly, with new placeholder arguments, once every
        ' section is written. They run even when LongTermCapGain has no children, and so see the
        ' sheets as imported.
        btnLTCG1_Click(New Object, New EventArgs)
        btnLTCG2_Click(New Object, New EventArgs)
        btnLTCG7_Click(New Object, New EventArgs)
        btnLTCG8_Click(New Object, New EventArgs)
    End Sub

End Class
