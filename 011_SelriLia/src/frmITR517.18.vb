' Fills column 4 of the sprOI spreadsheet sheet from the PARTA_OI element of an XML document that
' is already loaded into XmlDoc. The element is found through the shared XmlDoc, nsmgr and strVar
' members, which must be set before the import runs. Each child element is matched by its name
' with the strVar text removed, and its values are written to fixed rows. Nested values are read
' by position, not by name. Numeric text goes through Val, so only its leading number reaches the
' cell.
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing
Imports System.Xml
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

#Region "XML IMPORT FUNCTION"

    ''' <summary>
    ''' Walks the children of the first PARTA_OI node in document order and writes yes/no flags,
    ''' plain text and numbers into sprOI_Sheet1. Rows such as 3, 8, 15, 35, 39, 50, 62, 69, 77 and
    ''' 86 are never written here, so their contents stay as they were. Child names with no matching
    ''' Case are ignored, because the Select has no Case Else.
    ''' </summary>
    Private Sub ImportPartA_OI()

        ' Any runtime error makes execution continue with the next statement. For example, when a
        ' group has fewer children than expected, XmlNodeList returns Nothing for the missing
        ' index and reading InnerText on it fails. Only that cell is then left unchanged, and the
        ' import carries on with the following lines.
        On Error Resume Next

        Dim iCol As Integer
        Dim xmlnodelist As XmlNode

        Dim childNode As XmlNode
        Dim j As Integer


        'XML Node
        xmlnodelist = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_OI", nsmgr)


        ' Every value goes into this one column. Rows depend on the element, not on a counter, so
        ' iCol never changes.
        iCol = 4

        ' If the path finds no match, or the lookup itself fails (for example, when XmlDoc is
        ' Nothing and Resume Next skips the assignment), the variable stays Nothing and no cells
        ' are touched.
        If xmlnodelist Is Nothing Then
            Exit Sub
        End If

        If xmlnodelist.HasChildNodes Then
            For j = 0 To xmlnodelist.ChildNodes.Count - 1

                childNode = xmlnodelist.ChildNodes(j)

                If Not childNode Is Nothing Then

                    ' The strVar text is stripped from the element name so that prefixed and
                    ' unprefixed names both match the bare names below.
                    Select Case childNode.Name.Replace(strVar, "")
                        Case "MethodOfAcct"
                            ' Only the exact text MERC shows as Mercantile. Any other value,
                            ' including an empty element, shows as Cash.
                            If childNode.InnerText = "MERC" Then
                                sprOI_Sheet1.Cells(0, iCol).Text = "Mercantile"
                            Else
                                sprOI_Sheet1.Cells(0, iCol).Text = "Cash"
                            End If
                        Case "ChangeInAcctMethFlg"
                            ' The comparison is exact and case-sensitive, so "y" or an empty
                            ' element displays No.
                            If childNode.InnerText = "Y" Then
                                sprOI_Sheet1.Cells(1, iCol).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(1, iCol).Text = "No"
                            End If
                        Case "ProfDeviatDueAcctMeth"
                            sprOI_Sheet1.Cells(2, iCol).Text = childNode.InnerText
                        Case "MethodOfValClgStk"
                            ' The four children are taken by position: child 0 goes to row 4,
                            ' child 1 to row 5, child 2 is a Y flag for row 6, and child 3 goes to
                            ' row 7. Reordered children would land in the wrong rows.
                            sprOI_Sheet1.Cells(4, iCol).Text = childNode.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(5, iCol).Text = childNode.ChildNodes(1).InnerText
                            If childNode.ChildNodes(2).InnerText = "Y" Then
                                sprOI_Sheet1.Cells(6, iCol).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(6, iCol).Text = "No"
                            End If
                            sprOI_Sheet1.Cells(7, iCol).Text = childNode.ChildNodes(3).InnerText
                        Case "NoCredToPLAmt"
                            ' Val keeps only the leading number and returns 0 for empty or
                            ' non-numeric text. For example, "1500.00" becomes 1500 and the cell
                            ' shows "1500", and "12abc" shows "12". Children 0 to 5 map to rows 9
                            ' to 14.
                            sprOI_Sheet1.Cells(9, iCol).Text = Val(childNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(10, iCol).Text = Val(childNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(11, iCol).Text = Val(childNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(12, iCol).Text = Val(childNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(13, iCol).Text = Val(childNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(14, iCol).Text = Val(childNode.ChildNodes(5).InnerText)
                        Case "AmtDisallUs36"
                            ' Children 0 to 18 fill rows 16 to 34 in order. Row 35 is skipped
                            ' before the nested group handled below.
                            sprOI_Sheet1.Cells(16, iCol).Text = Val(childNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(17, iCol).Text = Val(childNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(18, iCol).Text = Val(childNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(19, iCol).Text = Val(childNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(20, iCol).Text = Val(childNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(21, iCol).Text = Val(childNode.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(22, iCol).Text = Val(childNode.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(23, iCol).Text = Val(childNode.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(24, iCol).Text = Val(childNode.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(25, iCol).Text = Val(childNode.ChildNodes(9).InnerText)
                            sprOI_Sheet1.Cells(26, iCol).Text = Val(childNode.ChildNodes(10).InnerText)
                            sprOI_Sheet1.Cells(27, iCol).Text = Val(childNode.ChildNodes(11).InnerText)
                            sprOI_Sheet1.Cells(28, iCol).Text = Val(childNode.ChildNodes(12).InnerText)
                            sprOI_Sheet1.Cells(29, iCol).Text = Val(childNode.ChildNodes(13).InnerText)
                            sprOI_Sheet1.Cells(30, iCol).Text = Val(childNode.ChildNodes(14).InnerText)
                            sprOI_Sheet1.Cells(31, iCol).Text = Val(childNode.ChildNodes(15).InnerText)
                            sprOI_Sheet1.Cells(32, iCol).Text = Val(childNode.ChildNodes(16).InnerText)
                            sprOI_Sheet1.Cells(33, iCol).Text = Val(childNode.ChildNodes(17).InnerText)
                            sprOI_Sheet1.Cells(34, iCol).Text = Val(childNode.ChildNodes(18).InnerText)
                            ' Child 19 is itself a group, and its first three children fill rows
                            ' 36 to 38.
                            sprOI_Sheet1.Cells(36, iCol).Text = Val(childNode.ChildNodes(19).ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(37, iCol).Text = Val(childNode.ChildNodes(19).ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(38, iCol).Text = Val(childNode.ChildNodes(19).ChildNodes(2).InnerText)
                        Case "AmtDisallUs37"
                            ' Children 0 to 9 map to rows 40 to 49.
                            sprOI_Sheet1.Cells(40, iCol).Text = Val(childNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(41, iCol).Text = Val(childNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(42, iCol).Text = Val(childNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(43, iCol).Text = Val(childNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(44, iCol).Text = Val(childNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(45, iCol).Text = Val(childNode.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(46, iCol).Text = Val(childNode.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(47, iCol).Text = Val(childNode.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(48, iCol).Text = Val(childNode.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(49, iCol).Text = Val(childNode.ChildNodes(9).InnerText)
                        Case "AmtDisallUs40"
                            ' Children 0 to 10 map to rows 51 to 61.
                            sprOI_Sheet1.Cells(51, iCol).Text = Val(childNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(52, iCol).Text = Val(childNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(53, iCol).Text = Val(childNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(54, iCol).Text = Val(childNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(55, iCol).Text = Val(childNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(56, iCol).Text = Val(childNode.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(57, iCol).Text = Val(childNode.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(58, iCol).Text = Val(childNode.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(59, iCol).Text = Val(childNode.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(60, iCol).Text = Val(childNode.ChildNodes(9).InnerText)
                            sprOI_Sheet1.Cells(61, iCol).Text = Val(childNode.ChildNodes(10).InnerText)
                        Case "AmtDisallUs40A"
                            ' Children 0 to 5 map to rows 63 to 68.
                            sprOI_Sheet1.Cells(63, iCol).Text = Val(childNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(64, iCol).Text = Val(childNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(65, iCol).Text = Val(childNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(66, iCol).Text = Val(childNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(67, iCol).Text = Val(childNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(68, iCol).Text = Val(childNode.ChildNodes(5).InnerText)
                        Case "AmtDisallUs43BPyNowAll"
                            If childNode.HasChildNodes Then
                                ' Each AmtUs43B child writes to the same rows 70 to 76, so if
                                ' there are several, the last one in document order wins. Other
                                ' child names inside this element are ignored.
                                For Each node As XmlNode In childNode.ChildNodes
                                    If Not node Is Nothing Then
                                        Select Case node.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                sprOI_Sheet1.Cells(70, iCol).Text = Val(node.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(71, iCol).Text = Val(node.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(72, iCol).Text = Val(node.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(73, iCol).Text = Val(node.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(74, iCol).Text = Val(node.ChildNodes(4).InnerText)
                                                sprOI_Sheet1.Cells(75, iCol).Text = Val(node.ChildNodes(5).InnerText)
                                                sprOI_Sheet1.Cells(76, iCol).Text = Val(node.ChildNodes(6).InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' This case has the same structure as the case above, but here eight
                        ' positional values go to rows 78 to 85. Repeated AmtUs43B entries again
                        ' overwrite each other.
                        Case "AmtDisall43B"
                            If childNode.HasChildNodes Then
                                For Each node As XmlNode In childNode.ChildNodes
                                    If Not node Is Nothing Then
                                        Select Case node.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                sprOI_Sheet1.Cells(78, iCol).Text = Val(node.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(79, iCol).Text = Val(node.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(80, iCol).Text = Val(node.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(81, iCol).Text = Val(node.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(82, iCol).Text = Val(node.ChildNodes(4).InnerText)
                                                sprOI_Sheet1.Cells(83, iCol).Text = Val(node.ChildNodes(5).InnerText)
                                                sprOI_Sheet1.Cells(84, iCol).Text = Val(node.ChildNodes(6).InnerText)
                                                sprOI_Sheet1.Cells(85, iCol).Text = Val(node.ChildNodes(7).InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' Only ExciseCustomsVAT children are read, and their five positional
                        ' values fill rows 87 to 91. A later entry replaces an earlier one.
                        Case "AmtExciseCustomsVATOutstanding"
                            If childNode.HasChildNodes Then
                                For Each node As XmlNode In childNode.ChildNodes
                                    If Not node Is Nothing Then
                                        Select Case node.Name.Replace(strVar, "")
                                            Case "ExciseCustomsVAT"
                                                sprOI_Sheet1.Cells(87, iCol).Text = Val(node.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(88, iCol).Text = Val(node.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(89, iCol).Text = Val(node.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(90, iCol).Text = Val(node.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(91, iCol).Text = Val(node.ChildNodes(4).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "DeemedProfUs33AB"
                            ' These single-value elements are read from their own text rather than
                            ' from children, and fill rows 92 to 97 one each. An empty element
                            ' writes 0.
                            sprOI_Sheet1.Cells(92, iCol).Text = Val(childNode.InnerText)
                        Case "DeemedProfUs33ABA"
                            sprOI_Sheet1.Cells(93, iCol).Text = Val(childNode.InnerText)
                        Case "DeemedProfUs33AC"
                            sprOI_Sheet1.Cells(94, iCol).Text = Val(childNode.InnerText)
                        Case "DeemedProfUs33ABs"
                            sprOI_Sheet1.Cells(95, iCol).Text = Val(childNode.InnerText)
                        Case "ProfTaxAmtUs41"
                            sprOI_Sheet1.Cells(96, iCol).Text = Val(childNode.InnerText)
                        Case "PriorAmtIncCrDrPL"
                            sprOI_Sheet1.Cells(97, iCol).Text = Val(childNode.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub

#End Region

End Class
