' Reads one long-term capital gains element from an XML document into the sprLTCG_Sheet1 grid,
' several deduction sheets and three text boxes, then calls the grid's button handlers.
' ImportLongTermCapGain23 finds the element and walks its direct children. It matches each child's
' name, with the prefix strVar removed, against a fixed set of section names, and writes each
' field to a fixed row. Exemption details are passed to ImportCGDeduction with a sheet chosen per
' section. Single-block sections share column 4, two repeatable sections each move their own
' column counter, and two list sections move row counters in sprDeduct7_Sheet1 and
' sprDeduct8_Sheet1. The handler calls at the end run only when the element is found.
Imports System.Security.Cryptography.X509Certificates
Imports System.Runtime.InteropServices.Marshal
Imports System.Math
Imports System.Xml
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc and nsmgr are passed ByRef but are only read here. strVar goes in front of
    ''' RootNodeName in the XPath query and is also stripped from every element name before
    ''' matching. A child name that matches no Case at any level is skipped. A field that appears
    ''' twice writes the same cell twice, so the last occurrence wins.
    ''' </summary>
    Private Sub ImportLongTermCapGain23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Row cursors for the two list sections: xRow1 for sprDeduct7_Sheet1 and xRow2 for
        ' sprDeduct8_Sheet1. xRow2 is not assigned before use and starts from the Int16 default of
        ' 0. As Int16 values they cannot pass 32767.
        Dim xRow1, xRow2 As Int16
        xRow1 = 0
        ' Column used by every section that has only one block. It is never changed, so all of
        ' those fields land in column 4.
        Dim xVar As Short = 4
        ' Column for the current NRIOnSec112and115Dtls block. It starts at 4 and moves right by
        ' one after each block that has children, so the third such block fills column 6.
        Dim xVar1 As Short = 4
        ' Column for the current Proviso112Applicabledtls block. It works like xVar1 but keeps its
        ' own count, so the two repeatable sections do not shift each other.
        Dim xVar2 As Short = 4
        Dim xNode As XmlNode
        ' With strVar "p:" and RootNodeName "Root", the query is "//p:Root". It searches the whole
        ' document and keeps only the first match. The prefix has to be registered in nsmgr for
        ' the query to resolve.
        xNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' If the element is missing, the method returns before any sheet is written and before the
        ' button handlers at the end are called.
        If xNode Is Nothing Then Exit Sub
        If xNode.HasChildNodes Then
            ' Children are read in document order. Order matters only for the column and row
            ' counters, because a fixed-row field goes to the same cell wherever it appears.
            For i As Integer = 0 To xNode.ChildNodes.Count - 1
                Dim xChildNode As XmlNode
                xChildNode = xNode.ChildNodes(i)
                If Not xChildNode Is Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one. With strVar "p:", the name "p:BalanceCG" becomes "BalanceCG". A name
                    ' written without the prefix also matches.
                    Select Case xChildNode.Name.Replace(strVar, "")
                        ' Land and building sale. Its fields fill rows 2 to 12 of column 4 and
                        ' leave row 5 untouched. Exemption details go to sprDeduct1_Sheet1.
                        Case "SaleofLandBuild"
                            If xChildNode.HasChildNodes Then
                                For t As Integer = 0 To xChildNode.ChildNodes.Count - 1
                                    Dim xChildNode1 As XmlNode
                                    xChildNode1 = xChildNode.ChildNodes(t)
                                    If Not xChildNode1 Is Nothing Then
                                        Select Case xChildNode1.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' Copied as raw text without a numeric check, so
                                                ' non-numeric content reaches the cell unchanged.
                                                ' The Val conversions used in other sections do not
                                                ' apply here.
                                                sprLTCG_Sheet1.Cells(2, xVar).Text = xChildNode1.InnerText
                                            Case "PropertyValuation"
                                                sprLTCG_Sheet1.Cells(3, xVar).Text = xChildNode1.InnerText
                                            Case "FullConsideration50C"
                                                sprLTCG_Sheet1.Cells(4, xVar).Text = xChildNode1.InnerText
                                            Case "DeductSec48"
                                                ' DeductSec48 fills rows 6 to 9. No HasChildNodes
                                                ' guard is needed because a Count of 0 skips the
                                                ' loop and leaves those rows as they were.
                                                For DeductCtr As Integer = 0 To xChildNode1.ChildNodes.Count - 1
                                                    Select Case xChildNode1.ChildNodes(DeductCtr).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            ' IIf converts its result to the cell's text, so
                                                            ' when the element's text is set, that text is what
                                                            ' the cell shows.
                                                            sprLTCG_Sheet1.Cells(6, xVar).Text = IIf(xChildNode1.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode1.ChildNodes(DeductCtr).InnerText)
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(7, xVar).Text = IIf(xChildNode1.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode1.ChildNodes(DeductCtr).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(8, xVar).Text = IIf(xChildNode1.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode1.ChildNodes(DeductCtr).InnerText)
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(9, xVar).Text = IIf(xChildNode1.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode1.ChildNodes(DeductCtr).InnerText)
                                                    End Select
                                                Next
                                            Case "BalanceCG"

                                                ' The balance is taken as text from the XML rather
                                                ' than worked out from the consideration and
                                                ' deduction rows above it.
                                                sprLTCG_Sheet1.Cells(10, xVar).Text = xChildNode1.InnerText
                                            Case "ExemptionOrDednUs54"
                                                ' Each child of the exemption block is checked
                                                ' separately. Details elements go to
                                                ' ImportCGDeduction one at a time, and the grand
                                                ' total goes to row 11.
                                                If xChildNode1.HasChildNodes Then
                                                    For t1 As Integer = 0 To xChildNode1.ChildNodes.Count - 1
                                                        Dim xChildNode2 As XmlNode
                                                        xChildNode2 = xChildNode1.ChildNodes(t1)
                                                        Select Case xChildNode2.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' t1 is the child's position inside
                                                                ' ExemptionOrDednUs54. It counts every child,
                                                                ' including a grand total placed before the details,
                                                                ' so the second child passes 1.
                                                                ImportCGDeduction(sprDeduct1_Sheet1, t1, strVar, xChildNode2)
                                                            Case "ExemptionGrandTotal"
                                                                Dim vbutton As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                ' The button cell type is created locally and gets
                                                                ' "Details" as its caption when the total is empty.
                                                                ' Otherwise its caption is the numeric total.
                                                                If xChildNode2.InnerText = "" Then
                                                                    vbutton.Text = "Details"
                                                                Else
                                                                    vbutton.Text = Val(xChildNode2.InnerText)
                                                                End If
                                                                ' Val turns the total into a Double before it is
                                                                ' stored as text. An empty total becomes "0", "2500"
                                                                ' stays 2500, and "12abc" gives 12 because Val reads
                                                                ' only the leading number.
                                                                sprLTCG_Sheet1.Cells(11, xVar).Text = Val(xChildNode2.InnerText)
                                                        End Select

                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' Last row of the land and building band. The
                                                ' capital gain is copied as text like the balance.
                                                sprLTCG_Sheet1.Cells(12, xVar).Text = xChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Bonds and debentures. The layout follows the land section but moves
                        ' down: rows 14 to 22 of column 4, with no valuation or section 50C rows.
                        ' Exemption details go to sprDeduct2_Sheet1.
                        Case "SaleofBondsDebntr"

                            If xChildNode.HasChildNodes Then
                                For t As Integer = 0 To xChildNode.ChildNodes.Count - 1
                                    Dim xChildNode3 As XmlNode
                                    xChildNode3 = xChildNode.ChildNodes(t)
                                    If Not xChildNode3 Is Nothing Then
                                        Select Case xChildNode3.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' Row 14 holds the consideration, and row 15 is not
                                                ' written. The deductions start at row 16.
                                                sprLTCG_Sheet1.Cells(14, xVar).Text = xChildNode3.InnerText
                                            Case "DeductSec48"
                                                For DeductCtr As Integer = 0 To xChildNode3.ChildNodes.Count - 1
                                                    Select Case xChildNode3.ChildNodes(DeductCtr).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(16, xVar).Text = IIf(xChildNode3.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode3.ChildNodes(DeductCtr).InnerText)
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(17, xVar).Text = IIf(xChildNode3.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode3.ChildNodes(DeductCtr).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(18, xVar).Text = IIf(xChildNode3.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode3.ChildNodes(DeductCtr).InnerText)
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(19, xVar).Text = IIf(xChildNode3.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode3.ChildNodes(DeductCtr).InnerText)
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(20, xVar).Text = xChildNode3.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If xChildNode3.HasChildNodes Then
                                                    For t1 As Integer = 0 To xChildNode3.ChildNodes.Count - 1
                                                        Dim xChildNode4 As XmlNode
                                                        xChildNode4 = xChildNode3.ChildNodes(t1)
                                                        Select Case xChildNode4.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' The bonds section has its own deduction sheet, so
                                                                ' its indexes do not collide with the land details
                                                                ' sent to sprDeduct1_Sheet1.
                                                                ImportCGDeduction(sprDeduct2_Sheet1, t1, strVar, xChildNode4)
                                                            Case "ExemptionGrandTotal"
                                                                Dim vbutton1 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If xChildNode4.InnerText = "" Then
                                                                    vbutton1.Text = "Details"
                                                                Else
                                                                    vbutton1.Text = Val(xChildNode4.InnerText)
                                                                End If
                                                                ' Same Val conversion as the land total: an empty
                                                                ' grand total shows as "0" in row 21.
                                                                sprLTCG_Sheet1.Cells(21, xVar).Text = Val(xChildNode4.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(22, xVar).Text = xChildNode3.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Repeatable proviso section. The section code and each details block use
                        ' the row band 23 to 32, one column per block, and xVar2 chooses the
                        ' column.
                        Case "Proviso112Applicable"
                            If xChildNode.HasChildNodes Then
                                For t As Integer = 0 To xChildNode.ChildNodes.Count - 1
                                    Dim xChildNode5 As XmlNode
                                    xChildNode5 = xChildNode.ChildNodes(t)
                                    If Not xChildNode5 Is Nothing Then
                                        Select Case xChildNode5.Name.Replace(strVar, "")
                                            Case "Proviso112SectionCode"
                                                ' Only these two exact codes are turned into
                                                ' descriptions. Any other code, including one that
                                                ' differs only in case, leaves row 23 as it was.
                                                If xChildNode5.InnerText = "5ACA1b" Then
                                                    ' The cell uses the current xVar2, so a code pairs
                                                    ' with the details block that follows it. A code
                                                    ' placed after its block lands in the next column.
                                                    sprLTCG_Sheet1.Cells(23, xVar2).Text = "GDR of an Indian company reffered in sec.115ACA"
                                                ElseIf xChildNode5.InnerText = "22" Then
                                                    sprLTCG_Sheet1.Cells(23, xVar2).Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without"
                                                End If
                                            Case "Proviso112Applicabledtls"
                                                If xChildNode5.HasChildNodes Then
                                                    ' Fields of one details block. They all write to
                                                    ' column xVar2, which does not change until the
                                                    ' whole block has been read.
                                                    For t2 As Integer = 0 To xChildNode5.ChildNodes.Count - 1
                                                        Dim xChildNode6 As XmlNode
                                                        xChildNode6 = xChildNode5.ChildNodes(t2)

                                                        Select Case xChildNode6.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                ' This is written through Value as the raw string,
                                                                ' while the other rows of the block use Text.
                                                                sprLTCG_Sheet1.Cells(24, xVar2).Value = xChildNode6.InnerText

                                                            Case "DeductSec48"
                                                                For DeductCtr As Integer = 0 To xChildNode6.ChildNodes.Count - 1
                                                                    Select Case xChildNode6.ChildNodes(DeductCtr).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprLTCG_Sheet1.Cells(26, xVar2).Text = IIf(xChildNode6.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode6.ChildNodes(DeductCtr).InnerText)
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(27, xVar2).Text = IIf(xChildNode6.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode6.ChildNodes(DeductCtr).InnerText)
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(28, xVar2).Text = IIf(xChildNode6.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode6.ChildNodes(DeductCtr).InnerText)
                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(29, xVar2).Text = IIf(xChildNode6.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode6.ChildNodes(DeductCtr).InnerText)
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(30, xVar2).Text = xChildNode6.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If xChildNode6.HasChildNodes Then
                                                                    For t1 As Integer = 0 To xChildNode6.ChildNodes.Count - 1
                                                                        Dim xChildNode7 As XmlNode
                                                                        xChildNode7 = xChildNode6.ChildNodes(t1)
                                                                        Select Case xChildNode7.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' Every proviso details block shares
                                                                                ' sprDeduct31_Sheet1, and t1 restarts at 0 for each
                                                                                ' block. Later blocks therefore pass the same
                                                                                ' indexes as the first.
                                                                                ImportCGDeduction(sprDeduct31_Sheet1, t1, strVar, xChildNode7)
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim vbutton2 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                                If xChildNode7.InnerText = "" Then
                                                                                    vbutton2.Text = "Details"
                                                                                Else
                                                                                    vbutton2.Text = Val(xChildNode7.InnerText)
                                                                                End If
                                                                                ' Grand total for the current proviso column. An
                                                                                ' empty value becomes "0" through Val.
                                                                                sprLTCG_Sheet1.Cells(31, xVar2).Text = Val(xChildNode7.InnerText)
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(32, xVar2).Text = xChildNode6.InnerText
                                                        End Select

                                                    Next
                                                    ' The column moves only after a details block that
                                                    ' has children, so an empty details element does not
                                                    ' use a column. Blocks A, empty, B fill columns 4
                                                    ' and 5.
                                                    xVar2 = xVar2 + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If

                        ' A single block in column 4, rows 34 to 36. Amounts here are stored as
                        ' numbers through Val and Value, not as raw text. Exemption details go to
                        ' sprDeduct4_Sheet1.
                        Case "NRIProvisoSec48"
                            If xChildNode.HasChildNodes Then
                                For t As Integer = 0 To xChildNode.ChildNodes.Count - 1
                                    Dim xChildNode8 As XmlNode
                                    xChildNode8 = xChildNode.ChildNodes(t)
                                    If Not xChildNode8 Is Nothing Then
                                        Select Case xChildNode8.Name.Replace(strVar, "")
                                            Case "LTCGWithoutBenefit"
                                                ' Value receives a Double, so "1500" is stored as
                                                ' 1500 and an empty or non-numeric text as 0.
                                                sprLTCG_Sheet1.Cells(34, xVar).Value = Val(xChildNode8.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If xChildNode8.HasChildNodes Then
                                                    For t2 As Integer = 0 To xChildNode8.ChildNodes.Count - 1
                                                        Dim xChildNode9 As XmlNode
                                                        xChildNode9 = xChildNode8.ChildNodes(t2)
                                                        Select Case xChildNode9.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' The index passed here is t2, the position inside
                                                                ' this exemption block, counted the same way as t1
                                                                ' in the other sections.
                                                                ImportCGDeduction(sprDeduct4_Sheet1, t2, strVar, xChildNode9)
                                                            Case "ExemptionGrandTotal"
                                                                Dim vbutton3 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If xChildNode9.InnerText = "" Then
                                                                    vbutton3.Text = "Details"
                                                                Else
                                                                    vbutton3.Text = Val(xChildNode9.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(35, xVar).Text = Val(xChildNode9.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(36, xVar).Value = Val(xChildNode8.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Repeatable section in rows 37 to 51, with xVar1 choosing the column.
                        ' Rows 38 and 44 are not written. Each details block carries its own
                        ' SectionCode, so the code always stays in its block's column.
                        Case "NRIOnSec112and115"
                            If xChildNode.HasChildNodes Then
                                For t As Integer = 0 To xChildNode.ChildNodes.Count - 1
                                    Dim xChildNode10 As XmlNode
                                    xChildNode10 = xChildNode.ChildNodes(t)
                                    If Not xChildNode10 Is Nothing Then
                                        Select Case xChildNode10.Name.Replace(strVar, "")
                                            Case "NRIOnSec112and115Dtls"
                                                If xChildNode10.HasChildNodes Then
                                                    For t2 As Integer = 0 To xChildNode10.ChildNodes.Count - 1
                                                        Dim xChildNode11 As XmlNode
                                                        xChildNode11 = xChildNode10.ChildNodes(t2)
                                                        Select Case xChildNode11.Name.Replace(strVar, "")
                                                            Case "SectionCode"
                                                                ' The section code is copied as given. It is not
                                                                ' mapped to a description the way the proviso codes
                                                                ' are.
                                                                sprLTCG_Sheet1.Cells(37, xVar1).Text = xChildNode11.InnerText
                                                            Case "FullValueConsdRecvUnqshr"
                                                                ' Rows 39 to 42 hold the consideration parts for
                                                                ' unquoted shares. The combined consideration goes
                                                                ' to row 43.
                                                                sprLTCG_Sheet1.Cells(39, xVar1).Text = xChildNode11.InnerText
                                                            Case "FairMrktValueUnqshr"
                                                                sprLTCG_Sheet1.Cells(40, xVar1).Text = xChildNode11.InnerText
                                                            Case "FullValueConsdSec50CA"
                                                                sprLTCG_Sheet1.Cells(41, xVar1).Text = xChildNode11.InnerText
                                                            Case "FullValueConsdOthUnqshr"
                                                                sprLTCG_Sheet1.Cells(42, xVar1).Text = xChildNode11.InnerText

                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(43, xVar1).Text = xChildNode11.InnerText
                                                            Case "DeductSec48"
                                                                For DeductCtr As Integer = 0 To xChildNode11.ChildNodes.Count - 1
                                                                    Select Case xChildNode11.ChildNodes(DeductCtr).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprLTCG_Sheet1.Cells(45, xVar1).Text = IIf(xChildNode11.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode11.ChildNodes(DeductCtr).InnerText)
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(46, xVar1).Text = IIf(xChildNode11.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode11.ChildNodes(DeductCtr).InnerText)
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(47, xVar1).Text = IIf(xChildNode11.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode11.ChildNodes(DeductCtr).InnerText)
                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(48, xVar1).Text = IIf(xChildNode11.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode11.ChildNodes(DeductCtr).InnerText)
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                ' Written through Value as the raw string, like the
                                                                ' proviso consideration in row 24.
                                                                sprLTCG_Sheet1.Cells(49, xVar1).Value = xChildNode11.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If xChildNode11.HasChildNodes Then
                                                                    For t1 As Integer = 0 To xChildNode11.ChildNodes.Count - 1
                                                                        Dim xChildNode12 As XmlNode
                                                                        xChildNode12 = xChildNode11.ChildNodes(t1)
                                                                        Select Case xChildNode12.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' As with sprDeduct31_Sheet1, all blocks share
                                                                                ' sprDeduct51_Sheet1, and t1 starts again at 0 in
                                                                                ' each block.
                                                                                ImportCGDeduction(sprDeduct51_Sheet1, t1, strVar, xChildNode12)
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim vbutton2 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                                If xChildNode12.InnerText = "" Then
                                                                                    vbutton2.Text = "Details"
                                                                                Else
                                                                                    vbutton2.Text = Val(xChildNode12.InnerText)
                                                                                End If
                                                                                ' Grand total for the current column, stored as Val
                                                                                ' of the text.
                                                                                sprLTCG_Sheet1.Cells(50, xVar1).Text = Val(xChildNode12.InnerText)
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(51, xVar1).Text = xChildNode11.InnerText
                                                        End Select
                                                    Next
                                                    ' The column moves only for a block that has
                                                    ' children. An empty NRIOnSec112and115Dtls element
                                                    ' leaves xVar1 where it was.
                                                    xVar1 = xVar1 + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' Foreign asset sale: six fields in rows 53 to 58 of column 4, with no
                        ' deductions or exemption details.
                        Case "NRISaleofForeignAsset"
                            If xChildNode.HasChildNodes Then
                                For t As Integer = 0 To xChildNode.ChildNodes.Count - 1
                                    Dim xChildNode13 As XmlNode
                                    xChildNode13 = xChildNode.ChildNodes(t)
                                    If Not xChildNode13 Is Nothing Then
                                        Select Case xChildNode13.Name.Replace(strVar, "")
                                            Case "SaleonSpecAsset"
                                                sprLTCG_Sheet1.Cells(53, xVar).Text = xChildNode13.InnerText
                                            Case "DednSpecAssetus115"
                                                ' Only this field goes through Val. An empty
                                                ' deduction shows as "0", while the other five
                                                ' fields are copied as text.
                                                sprLTCG_Sheet1.Cells(54, xVar).Text = Val(xChildNode13.InnerText)
                                            Case "BalonSpeciAsset"
                                                sprLTCG_Sheet1.Cells(55, xVar).Text = xChildNode13.InnerText
                                            Case "SaleOtherSpecAsset"
                                                sprLTCG_Sheet1.Cells(56, xVar).Text = xChildNode13.InnerText
                                            Case "DednOtherSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(57, xVar).Text = xChildNode13.InnerText
                                            Case "BalOtherthanSpecAsset"
                                                sprLTCG_Sheet1.Cells(58, xVar).Text = xChildNode13.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The last asset section, in rows 61 to 73 of column 4. Rows 61 to 64 use
                        ' the same unquoted-share consideration fields as rows 39 to 42, and
                        ' exemption details go to sprDeduct6_Sheet1.
                        Case "SaleofAssetNA"
                            If xChildNode.HasChildNodes Then
                                For t As Integer = 0 To xChildNode.ChildNodes.Count - 1
                                    Dim xChildNode14 As XmlNode
                                    xChildNode14 = xChildNode.ChildNodes(t)
                                    If Not xChildNode14 Is Nothing Then
                                        Select Case xChildNode14.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                ' Rows 61 to 65 repeat the unquoted-share layout of
                                                ' rows 39 to 43, but in the fixed column.
                                                sprLTCG_Sheet1.Cells(61, xVar).Text = xChildNode14.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprLTCG_Sheet1.Cells(62, xVar).Text = xChildNode14.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprLTCG_Sheet1.Cells(63, xVar).Text = xChildNode14.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprLTCG_Sheet1.Cells(64, xVar).Text = xChildNode14.InnerText
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(65, xVar).Text = xChildNode14.InnerText
                                            Case "DeductSec48"
                                                For DeductCtr As Integer = 0 To xChildNode14.ChildNodes.Count - 1
                                                    Select Case xChildNode14.ChildNodes(DeductCtr).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(67, xVar).Text = IIf(xChildNode14.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode14.ChildNodes(DeductCtr).InnerText)
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(68, xVar).Text = IIf(xChildNode14.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode14.ChildNodes(DeductCtr).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(69, xVar).Text = IIf(xChildNode14.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode14.ChildNodes(DeductCtr).InnerText)
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(70, xVar).Text = IIf(xChildNode14.ChildNodes(DeductCtr) Is Nothing, 0, xChildNode14.ChildNodes(DeductCtr).InnerText)
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(71, xVar).Text = xChildNode14.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If xChildNode14.HasChildNodes Then
                                                    For t1 As Integer = 0 To xChildNode14.ChildNodes.Count - 1
                                                        Dim xChildNode15 As XmlNode
                                                        xChildNode15 = xChildNode14.ChildNodes(t1)
                                                        Select Case xChildNode15.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' t1 counts every child of this exemption element,
                                                                ' as in the other sections, when it is passed with
                                                                ' sprDeduct6_Sheet1.
                                                                ImportCGDeduction(sprDeduct6_Sheet1, t1, strVar, xChildNode15)
                                                            Case "ExemptionGrandTotal"
                                                                Dim vbutton4 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If xChildNode15.InnerText = "" Then
                                                                    vbutton4.Text = "Details"
                                                                Else
                                                                    vbutton4.Text = Val(xChildNode15.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(72, xVar).Text = Val(xChildNode15.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(73, xVar).Text = xChildNode14.InnerText
                                        End Select
                                    End If

                                Next
                            End If
                        Case "UnutilizedLtcgFlag"
                            ' A leaf element. Its text, including any child text, goes to row 74
                            ' with no mapping.
                            sprLTCG_Sheet1.Cells(74, xVar).Text = xChildNode.InnerText
                        ' Each child of UnutilizedCg becomes one row of sprDeduct7_Sheet1,
                        ' starting at row 0, with its fields in columns 0 to 4.
                        Case "UnutilizedCg"
                            If xChildNode.HasChildNodes Then
                                For t As Integer = 0 To xChildNode.ChildNodes.Count - 1
                                    Dim xChildNode16 As XmlNode
                                    xChildNode16 = xChildNode.ChildNodes(t)
                                    ' The grandchildren are matched by name, so their order inside
                                    ' an entry does not matter. Unknown names leave their column
                                    ' blank.
                                    For t1 As Integer = 0 To xChildNode16.ChildNodes.Count - 1
                                        Select Case xChildNode16.ChildNodes(t1).Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                sprDeduct7_Sheet1.Cells(xRow1, 0).Text = xChildNode16.ChildNodes(t1).InnerText
                                            Case "SectionClmd"
                                                sprDeduct7_Sheet1.Cells(xRow1, 1).Text = xChildNode16.ChildNodes(t1).InnerText
                                            Case "YrInWhichAssetAcq"
                                                sprDeduct7_Sheet1.Cells(xRow1, 2).Text = xChildNode16.ChildNodes(t1).InnerText
                                            Case "AmtUtilized"
                                                ' The two amounts are stored as Double values
                                                ' through Val, so they can be added up. The year and
                                                ' section fields stay as text.
                                                sprDeduct7_Sheet1.Cells(xRow1, 3).Value = Val(xChildNode16.ChildNodes(t1).InnerText)
                                            Case "AmtUnutilized"
                                                sprDeduct7_Sheet1.Cells(xRow1, 4).Value = Val(xChildNode16.ChildNodes(t1).InnerText)
                                        End Select
                                    Next
                                    ' The row moves once per entry even if none of its fields
                                    ' matched, so an empty entry leaves a blank row. Three entries
                                    ' fill rows 0 to 2.
                                    xRow1 = xRow1 + 1
                                Next
                            End If
                        Case "AmtDeemedLtcg"
                            ' Rows 76 and 77 hold the deemed amounts as raw text. Row 75 is not
                            ' written.
                            sprLTCG_Sheet1.Cells(76, xVar).Text = xChildNode.InnerText
                        Case "TotalAmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(77, xVar).Text = xChildNode.InnerText
                        ' Each child of NRICgDTAA becomes one row of sprDeduct8_Sheet1, starting
                        ' at row 0, across columns 0 to 9.
                        Case "NRICgDTAA"
                            If xChildNode.HasChildNodes Then
                                For t As Integer = 0 To xChildNode.ChildNodes.Count - 1
                                    Dim xChildNode17 As XmlNode
                                    xChildNode17 = xChildNode.ChildNodes(t)
                                    For t1 As Integer = 0 To xChildNode17.ChildNodes.Count - 1
                                        Select Case xChildNode17.ChildNodes(t1).Name.Replace(strVar, "")
                                            Case "DTAAamt"
                                                ' Amounts and rates go in through Val as numbers.
                                                ' Country, article and item fields stay as text.
                                                sprDeduct8_Sheet1.Cells(xRow2, 0).Value = Val(xChildNode17.ChildNodes(t1).InnerText)
                                            Case "ItemNoincl"
                                                sprDeduct8_Sheet1.Cells(xRow2, 1).Text = xChildNode17.ChildNodes(t1).InnerText
                                            Case "CountryName"
                                                sprDeduct8_Sheet1.Cells(xRow2, 2).Text = xChildNode17.ChildNodes(t1).InnerText
                                            Case "CountryCode"
                                                sprDeduct8_Sheet1.Cells(xRow2, 3).Text = xChildNode17.ChildNodes(t1).InnerText
                                            Case "DTAAarticle"
                                                sprDeduct8_Sheet1.Cells(xRow2, 4).Text = xChildNode17.ChildNodes(t1).InnerText
                                            Case "RateAsPerTreaty"
                                                sprDeduct8_Sheet1.Cells(xRow2, 5).Value = Val(xChildNode17.ChildNodes(t1).InnerText)
                                            Case "TaxRescertifiedFlag"
                                                ' Only an exact "Y" shows as "Yes". A lowercase "y",
                                                ' an empty value or anything else shows as "No".
                                                sprDeduct8_Sheet1.Cells(xRow2, 6).Text = IIf(xChildNode17.ChildNodes(t1).InnerText = "Y", "Yes", "No")
                                            Case "SecITAct"
                                                sprDeduct8_Sheet1.Cells(xRow2, 7).Value = Val(xChildNode17.ChildNodes(t1).InnerText)
                                            Case "RateAsPerITAct"
                                                sprDeduct8_Sheet1.Cells(xRow2, 8).Value = Val(xChildNode17.ChildNodes(t1).InnerText)
                                            Case "ApplicableRate"
                                                sprDeduct8_Sheet1.Cells(xRow2, 9).Value = Val(xChildNode17.ChildNodes(t1).InnerText)
                                        End Select
                                    Next
                                    ' Moves once per treaty entry, whatever fields it held, so
                                    ' entries map one-to-one onto rows.
                                    xRow2 = xRow2 + 1
                                Next
                            End If
                        Case "TotalAmtNotTaxUsDTAALtcg"
                            ' This total goes to grid row 78 and is also copied to its text box.
                            sprLTCG_Sheet1.Cells(78, xVar).Text = xChildNode.InnerText
                            txtLTCGNotChargeableTaxDTAA.Text = xChildNode.InnerText
                        Case "TotalAmtTaxUsDTAALtcg"
                            ' The taxable treaty total and the overall total go only to text
                            ' boxes, not to the grid.
                            txtLTCGSpecialRateIndiaDTAA.Text = xChildNode.InnerText
                        Case "TotalLTCG"
                            txtTotalLTCG.Text = xChildNode.InnerText

                    End Select
                End If
            Next
        End If
        ' These calls run after every section has been read, so the handlers work on the imported
        ' cells. They also run when the element has no children or none matched. Each gets a new
        ' Object as sender and a new EventArgs.
        btnLTCG1_Click(New Object(), New EventArgs())
        btnLTCG2_Click(New Object(), New EventArgs())
        btnLTCG31_Click(New Object(), New EventArgs())

        ' Handlers 4, 51 and 6 follow in that order. Their names use the same numbers as
        ' sprDeduct4, sprDeduct51 and sprDeduct6, the sheets filled above.
        btnLTCG4_Click(New Object(), New EventArgs())
        btnLTCG51_Click(New Object(), New EventArgs())
        btnLTCG6_Click(New Object(), New EventArgs())


        ' The handlers for 7 and 8 are called last, after both list sheets have their rows.
        btnLTCG7_Click(New Object(), New EventArgs())
        btnLTCG8_Click(New Object(), New EventArgs())

    End Sub
End Class
