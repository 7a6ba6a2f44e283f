' Reads the long-term capital gain section of a loaded XML return and copies its values into the
' long-term capital gain grid, plus several detail grids for deductions, unutilized gains and
' treaty relief. A single method walks each child of the section element, uses the element name
' with the strVar prefix removed to pick a block, and writes each known field to a fixed row. It
' relies on form-level XmlDoc, nsmgr and strVar being set beforehand. After the walk it invokes
' four button click handlers directly.
Imports System.Xml

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    Private Sub ImportLongTermCapGain23()
        ' With this in effect, any runtime error skips to the next statement. A missing child or a
        ' failed cell write therefore leaves that cell as it was, and the import carries on with
        ' the remaining fields.
        On Error Resume Next
        ' Column indices. c stays 4 for sections that occur once. r and i also start at 4 but move
        ' one column right after each repeated detail block, so repeated blocks fill columns 4, 5,
        ' 6 and so on.
        Dim r As Integer = 4
        Dim i As Integer = r
        Dim c As Integer = r
        ' Next free row in sprDeduct8 and sprDeduct9. Each starts at 0 and only increases, so rows
        ' from repeated elements are appended and never overwrite earlier ones.
        Dim rowcountforfrgnAsst As Int16 = 0, rowcountforfrgnInc As Int16 = 0
        ' The XPath searches the whole document for the first prefixed LongTermCapGain element,
        ' resolving the prefix through nsmgr.
        Dim LongermCapitalGainNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "LongTermCapGain", nsmgr)

        ' With no such element the method ends here, and the four click handlers at the end are
        ' not called.
        If LongermCapitalGainNode Is Nothing Then
            Exit Sub
        End If

        If LongermCapitalGainNode.HasChildNodes = True Then
            For inc = 0 To LongermCapitalGainNode.ChildNodes.Count - 1
                Dim node As XmlNode = LongermCapitalGainNode.ChildNodes(inc)
                If Not node Is Nothing Then
                    ' The strVar prefix is stripped so element names compare as plain strings.
                    ' Names matching no Case are ignored.
                    Select Case (node.Name.Replace(strVar, ""))
                        Case "SaleofLandBuild"
                            If node.HasChildNodes = True Then
                                For len1 = 0 To node.ChildNodes.Count - 1
                                    Dim Node1 As XmlNode = node.ChildNodes(len1)
                                    If Not Node1 Is Nothing Then
                                        Select Case (Node1.Name.Replace(strVar, ""))
                                            ' Val reads the leading number in the text and gives 0
                                            ' for empty or non-numeric text. For example, "125000"
                                            ' becomes 125000 and "" becomes 0.
                                            Case "FullConsideration" : sprLTCG_Sheet1.Cells(2, c).Text = Val(Node1.InnerText)
                                            Case "PropertyValuation" : sprLTCG_Sheet1.Cells(3, c).Text = Val(Node1.InnerText)
                                            Case "FullConsideration50C" : sprLTCG_Sheet1.Cells(4, c).Text = Val(Node1.InnerText)
                                            ' The four deduction children are read by position,
                                            ' not by name, into rows 6 to 9, so their document
                                            ' order decides which row gets which amount. If there
                                            ' are fewer than four, the missing one raises an error
                                            ' that is skipped.
                                            Case "DeductSec48"
                                                sprLTCG_Sheet1.Cells(6, c).Text = Val(Node1.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(7, c).Text = Val(Node1.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(8, c).Text = Val(Node1.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(9, c).Text = Val(Node1.ChildNodes(3).InnerText)
                                            Case "BalanceCG" : sprLTCG_Sheet1.Cells(10, c).Text = Val(Node1.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If Node1.HasChildNodes = True Then
                                                    For len2 = 0 To Node1.ChildNodes.Count - 1
                                                        Dim Node2 As XmlNode = Node1.ChildNodes(len2)
                                                        Select Case (Node2.Name.Replace(strVar, ""))
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' The child's position inside ExemptionOrDednUs54 is
                                                                ' passed as the target row in sprDeduct1. Positions
                                                                ' count every child, including the grand total
                                                                ' element.
                                                                ImportCGDeduction(sprDeduct1_Sheet1, len2, strVar, Node2)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                ' With an empty total the button reads "Details".
                                                                ' Otherwise it shows the number. The cell's
                                                                ' underlying Value is Val of the text either way,
                                                                ' which is 0 when empty.
                                                                If Node2.InnerText = "" Then
                                                                    btn.Text = "Details"
                                                                Else
                                                                    btn.Text = Val(Node2.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(11, c).Value = Val(Node2.InnerText)
                                                                sprLTCG_Sheet1.Cells(11, c).CellType = btn
                                                        End Select
                                                    Next
                                                End If
                                            ' If no exemption total has been written to row 11 by
                                            ' this point, it is set to 0 so the row has a value.
                                            ' This relies on ExemptionOrDednUs54 appearing before
                                            ' CapgainonAssets in document order.
                                            Case "CapgainonAssets"
                                                If sprLTCG_Sheet1.Cells(11, c).Text = "" Then sprLTCG_Sheet1.Cells(11, c).Value = 0
                                                sprLTCG_Sheet1.Cells(12, c).Text = Val(Node1.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "SlumpSaleInLtcg"
                            If node.HasChildNodes = True Then
                                For len1 = 0 To node.ChildNodes.Count - 1
                                    Dim Node1 As XmlNode = node.ChildNodes(len1)
                                    If Not Node1 Is Nothing Then
                                        Select Case (Node1.Name.Replace(strVar, ""))
                                            ' Unlike the land and building block, these two
                                            ' amounts go into Value rather than Text, so the cell
                                            ' holds a number and not a string.
                                            Case "FullConsideration" : sprLTCG_Sheet1.Cells(14, c).Value = Val(Node1.InnerText)
                                            Case "NetWorthOfDivision" : sprLTCG_Sheet1.Cells(15, c).Value = Val(Node1.InnerText)
                                            ' The balance and exemption cells in this block take
                                            ' the raw element text without Val, so an empty
                                            ' element leaves an empty cell instead of 0.
                                            Case "SlumpBalance" : sprLTCG_Sheet1.Cells(16, c).Text = Node1.InnerText
                                            Case "ExemptionOrDednUs54" : sprLTCG_Sheet1.Cells(17, c).Text = Node1.ChildNodes(0).InnerText
                                            Case "CapgainonAssets" : sprLTCG_Sheet1.Cells(18, c).Text = Val(Node1.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "SaleofBondsDebntr"
                            If node.HasChildNodes = True Then
                                For len1 = 0 To node.ChildNodes.Count - 1
                                    Dim Node1 As XmlNode = node.ChildNodes(len1)
                                    If Not Node1 Is Nothing Then
                                        Select Case (Node1.Name.Replace(strVar, ""))
                                            ' Bonds and debentures follow the same layout as land
                                            ' and building, shifted to rows 20 to 28. The
                                            ' exemption here is a single first-child amount, not a
                                            ' detail grid.
                                            Case "FullConsideration" : sprLTCG_Sheet1.Cells(20, c).Text = Val(Node1.InnerText)
                                            Case "DeductSec48"
                                                sprLTCG_Sheet1.Cells(22, c).Text = Val(Node1.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(23, c).Text = Val(Node1.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(24, c).Text = Val(Node1.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(25, c).Text = Val(Node1.ChildNodes(3).InnerText)
                                            Case "BalanceCG" : sprLTCG_Sheet1.Cells(26, c).Text = Val(Node1.InnerText)
                                            Case "ExemptionOrDednUs54" : sprLTCG_Sheet1.Cells(27, c).Value = Val(Node1.ChildNodes(0).InnerText)
                                            Case "CapgainonAssets" : sprLTCG_Sheet1.Cells(28, c).Text = Val(Node1.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' This block can repeat. Each occurrence writes to column r, and r
                        ' advances only after a Proviso112Applicabledtls child is processed.
                        Case "Proviso112Applicable"
                            If node.HasChildNodes = True Then
                                For len1 = 0 To node.ChildNodes.Count - 1
                                    Dim Node1 As XmlNode = node.ChildNodes(len1)
                                    If Not Node1 Is Nothing Then
                                        Select Case (Node1.Name.Replace(strVar, ""))
                                            Case "Proviso112SectionCode"
                                                ' Known section codes are turned into descriptive
                                                ' text for row 29. Any other code clears that cell.
                                                Select Case Node1.InnerText
                                                    Case "22"
                                                        sprLTCG_Sheet1.Cells(29, r).Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
                                                    Case "5ACA1b"
                                                        sprLTCG_Sheet1.Cells(29, r).Text = "GDR of an Indian company reffered in sec.115ACA"
                                                    Case Else
                                                        sprLTCG_Sheet1.Cells(29, r).Text = ""
                                                End Select
                                            Case "Proviso112Applicabledtls"
                                                If Node1.HasChildNodes = True Then
                                                    Dim Node2 As XmlNode
                                                    For len2 = 0 To Node1.ChildNodes.Count - 1
                                                        Node2 = Node1.ChildNodes(len2)
                                                        Select Case (Node2.Name.Replace(strVar, ""))
                                                            Case "FullConsideration" : sprLTCG_Sheet1.Cells(30, r).Value = Val(Node2.InnerText)
                                                            Case "DeductSec48"
                                                                sprLTCG_Sheet1.Cells(32, r).Text = Val(Node2.ChildNodes(0).InnerText)
                                                                sprLTCG_Sheet1.Cells(33, r).Text = Val(Node2.ChildNodes(1).InnerText)
                                                                sprLTCG_Sheet1.Cells(34, r).Text = Val(Node2.ChildNodes(2).InnerText)
                                                                sprLTCG_Sheet1.Cells(35, r).Text = Val(Node2.ChildNodes(3).InnerText)
                                                            Case "BalanceCG" : sprLTCG_Sheet1.Cells(36, r).Text = Val(Node2.InnerText)
                                                            ' The exemption and capital gain cells here store
                                                            ' raw text rather than Val results.
                                                            Case "ExemptionOrDednUs54" : sprLTCG_Sheet1.Cells(37, r).Value = Node2.ChildNodes(0).InnerText
                                                            Case "CapgainonAssets" : sprLTCG_Sheet1.Cells(38, r).Text = Node2.InnerText
                                                        End Select
                                                    Next
                                                    ' Moves to the next column, so a second
                                                    ' Proviso112Applicabledtls fills column 5, a third
                                                    ' fills column 6, and so on. The section-code text
                                                    ' for a later entry is therefore written to the
                                                    ' already advanced column.
                                                    r = r + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' A single-occurrence block written to column c, rows 41 to 43.
                        Case "NRIProvisoSec48"
                            If node.HasChildNodes = True Then
                                For len1 = 0 To node.ChildNodes.Count - 1
                                    Dim Node1 As XmlNode = node.ChildNodes(len1)
                                    If Not Node1 Is Nothing Then
                                        Select Case (Node1.Name.Replace(strVar, ""))
                                            Case "LTCGWithoutBenefit" : sprLTCG_Sheet1.Cells(41, c).Value = Val(Node1.InnerText)
                                            Case "ExemptionOrDednUs54" : sprLTCG_Sheet1.Cells(42, c).Value = Val(Node1.ChildNodes(0).InnerText)
                                            Case "BalanceCG" : sprLTCG_Sheet1.Cells(43, c).Text = Val(Node1.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "NRIOnSec112and115"
                            If node.HasChildNodes = True Then
                                For len1 = 0 To node.ChildNodes.Count - 1
                                    Dim Node1 As XmlNode = node.ChildNodes(len1)
                                    If Not Node1 Is Nothing Then
                                        Select Case (Node1.Name.Replace(strVar, ""))
                                            ' Each details child fills one column i of rows 44 to
                                            ' 54. i then advances, so two details elements fill
                                            ' columns 4 and 5.
                                            Case "NRIOnSec112and115Dtls"
                                                If Node1.HasChildNodes = True Then
                                                    For len2 = 0 To Node1.ChildNodes.Count - 1
                                                        Dim Node2 As XmlNode = Node1.ChildNodes(len2)
                                                        Select Case (Node2.Name.Replace(strVar, ""))
                                                            Case "SectionCode" : sprLTCG_Sheet1.Cells(44, i).Text = Node2.InnerText
                                                            Case "FullConsideration" : sprLTCG_Sheet1.Cells(45, i).Text = Val(Node2.InnerText)
                                                            Case "DeductSec48"
                                                                sprLTCG_Sheet1.Cells(47, i).Text = Val(Node2.ChildNodes(0).InnerText)
                                                                sprLTCG_Sheet1.Cells(48, i).Text = Val(Node2.ChildNodes(1).InnerText)
                                                                sprLTCG_Sheet1.Cells(49, i).Text = Val(Node2.ChildNodes(2).InnerText)
                                                                sprLTCG_Sheet1.Cells(50, i).Text = Val(Node2.ChildNodes(3).InnerText)
                                                            Case "BalanceCG" : sprLTCG_Sheet1.Cells(51, i).Value = Val(Node2.InnerText)
                                                            Case "ExemptionOrDednUs54" : sprLTCG_Sheet1.Cells(52, i).Value = Val(Node2.ChildNodes(0).InnerText)
                                                            Case "CapgainonAssets"
                                                                ' Row 53 gets 0 only if it is still empty when
                                                                ' CapgainonAssets is reached, and the gain itself
                                                                ' goes to row 54 as raw text.
                                                                If sprLTCG_Sheet1.Cells(53, i).Text = "" Then sprLTCG_Sheet1.Cells(53, i).Value = 0
                                                                sprLTCG_Sheet1.Cells(54, i).Text = Node2.InnerText
                                                        End Select
                                                    Next
                                                    i = i + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' Uses the land and building layout at rows 56 to 64, with its exemption
                        ' details sent to sprDeduct2 instead of sprDeduct1.
                        Case "SaleofAssetNA"
                            If node.HasChildNodes = True Then
                                For len1 = 0 To node.ChildNodes.Count - 1
                                    Dim Node1 As XmlNode = node.ChildNodes(len1)
                                    If Not Node1 Is Nothing Then
                                        Select Case (Node1.Name.Replace(strVar, ""))
                                            Case "FullConsideration" : sprLTCG_Sheet1.Cells(56, c).Text = Val(Node1.InnerText)
                                            Case "DeductSec48"
                                                sprLTCG_Sheet1.Cells(58, c).Text = Val(Node1.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(59, c).Text = Val(Node1.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(60, c).Text = Val(Node1.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(61, c).Text = Val(Node1.ChildNodes(3).InnerText)
                                            Case "BalanceCG" : sprLTCG_Sheet1.Cells(62, c).Text = Val(Node1.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If Node1.HasChildNodes = True Then
                                                    For len2 = 0 To Node1.ChildNodes.Count - 1
                                                        Dim Node2 As XmlNode = Node1.ChildNodes(len2)
                                                        Select Case (Node2.Name.Replace(strVar, ""))
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ImportCGDeduction(sprDeduct2_Sheet1, len2, strVar, Node2)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If Node2.InnerText = "" Then
                                                                    btn.Text = "Details"
                                                                Else
                                                                    btn.Text = Val(Node2.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(63, c).Value = Val(Node2.InnerText)
                                                                sprLTCG_Sheet1.Cells(63, c).CellType = btn
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' Same zero default as for row 11, this time for row
                                                ' 63 when no ExemptionGrandTotal came earlier.
                                                If sprLTCG_Sheet1.Cells(63, c).Text = "" Then sprLTCG_Sheet1.Cells(63, c).Value = 0
                                                sprLTCG_Sheet1.Cells(64, c).Text = Node1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The flag is mapped to display text. "Y" becomes Yes, "N" becomes No, and
                        ' anything else, including empty, becomes NA.
                        Case "UnutilizedLtcgFlag"
                            If node.InnerText = "Y" Then
                                sprLTCG_Sheet1.Cells(65, c).Text = "Yes"
                            ElseIf node.InnerText = "N" Then
                                sprLTCG_Sheet1.Cells(65, c).Text = "No"
                            Else
                                sprLTCG_Sheet1.Cells(65, c).Text = "NA"
                            End If
                        Case "UnutilizedCg"
                            If node.HasChildNodes = True Then
                                For len1 = 0 To node.ChildNodes.Count - 1
                                    Dim Node1 As XmlNode = node.ChildNodes(len1)
                                    ' Adds a row whenever the counter reaches the last row, so one
                                    ' spare empty row always stays at the bottom. For example,
                                    ' with RowCount 3 and counter 2, 2 >= 2 raises RowCount to 4
                                    ' before row 2 is written.
                                    If rowcountforfrgnAsst >= sprDeduct8_Sheet1.RowCount - 1 Then sprDeduct8_Sheet1.RowCount += 1
                                    ' The five children are read by position into columns 0 to 4.
                                    ' Only the last two are converted with Val, and the first
                                    ' three are kept as text.
                                    sprDeduct8_Sheet1.Cells(CInt(rowcountforfrgnAsst), 0).Text = Node1.ChildNodes(0).InnerText
                                    sprDeduct8_Sheet1.Cells(CInt(rowcountforfrgnAsst), 1).Text = Node1.ChildNodes(1).InnerText
                                    sprDeduct8_Sheet1.Cells(CInt(rowcountforfrgnAsst), 2).Text = Node1.ChildNodes(2).InnerText
                                    sprDeduct8_Sheet1.Cells(CInt(rowcountforfrgnAsst), 3).Value = Val(Node1.ChildNodes(3).InnerText)
                                    sprDeduct8_Sheet1.Cells(CInt(rowcountforfrgnAsst), 4).Value = Val(Node1.ChildNodes(4).InnerText)
                                    rowcountforfrgnAsst += 1
                                Next
                            End If
                        ' These two scalar amounts go to rows 67 and 68 in column c.
                        Case "AmtDeemedLtcg" : sprLTCG_Sheet1.Cells(67, c).Text = Val(node.InnerText)
                        Case "TotalAmtDeemedLtcg" : sprLTCG_Sheet1.Cells(68, c).Text = Val(node.InnerText)
                        Case "NRICgDTAA"
                            If node.HasChildNodes = True Then
                                For len1 = 0 To node.ChildNodes.Count - 1
                                    Dim Node1 As XmlNode = node.ChildNodes(len1)
                                    ' Same growth rule as for sprDeduct8, keeping one spare row.
                                    ' This grid takes six positional children, and only the last
                                    ' is converted with Val.
                                    If rowcountforfrgnInc >= sprDeduct9_Sheet1.RowCount - 1 Then sprDeduct9_Sheet1.RowCount += 1
                                    sprDeduct9_Sheet1.Cells(CInt(rowcountforfrgnInc), 0).Text = Node1.ChildNodes(0).InnerText
                                    sprDeduct9_Sheet1.Cells(CInt(rowcountforfrgnInc), 1).Text = Node1.ChildNodes(1).InnerText
                                    sprDeduct9_Sheet1.Cells(CInt(rowcountforfrgnInc), 2).Text = Node1.ChildNodes(2).InnerText
                                    sprDeduct9_Sheet1.Cells(CInt(rowcountforfrgnInc), 3).Text = Node1.ChildNodes(3).InnerText
                                    sprDeduct9_Sheet1.Cells(CInt(rowcountforfrgnInc), 4).Text = Node1.ChildNodes(4).InnerText
                                    sprDeduct9_Sheet1.Cells(CInt(rowcountforfrgnInc), 5).Value = Val(Node1.ChildNodes(5).InnerText)
                                    rowcountforfrgnInc += 1
                                Next
                            End If
                        ' Both this element and TotalLTCG write row 70, column c, so whichever
                        ' appears later in the document decides the value shown.
                        Case "TotalAmtTaxUsDTAALtcg" : sprLTCG_Sheet1.Cells(70, c).Text = Val(node.InnerText)
                        ' The total is also copied into txtTotalLTCG so it appears outside the
                        ' grid.
                        Case "TotalLTCG" : sprLTCG_Sheet1.Cells(70, c).Text = Val(node.InnerText) : txtTotalLTCG.Text = Val(node.InnerText)
                    End Select
                End If
            Next
        End If
        ' The four button click handlers are invoked directly with a placeholder sender and empty
        ' event arguments. They run only after every cell above has been written, so they see the
        ' imported values.
        btnLTCG1_Click(New Object(), New System.EventArgs())
        btnLTCG2_Click(New Object(), New System.EventArgs())
        btnLTCG8_Click(New Object(), New System.EventArgs())
        btnLTCG9_Click(New Object(), New System.EventArgs())
    End Sub
End Class
