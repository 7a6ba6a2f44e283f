' Copies the Section 35 deduction figures from one schedule of a loaded XML document into a
' spreadsheet grid on the form. The schedule node is found by its prefixed name. Its DeductionUs35
' child is then walked, and each recognised tag is mapped to a fixed grid row. For each row, up to
' three values come from the grandchildren of the tag's first child element and fill grid columns
' 1 to 3.
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Private Sub ImportScheduleESR(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error skips only the failing statement and carries on, so a missing or
        ' malformed node leaves the affected cells as they were instead of aborting the import.
        On Error Resume Next
        Dim oNodeListh As XmlNode
        Dim oNodeh As XmlNode
        Dim sheet As Integer
        ' strVar is put in front of each element name here and stripped again below, so matching
        ' ignores the prefix. nsmgr resolves that prefix for this XPath, which returns the first
        ' matching node anywhere in the document.
        oNodeListh = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If oNodeListh Is Nothing Then Exit Sub
        If oNodeListh.HasChildNodes Then
            For k = 0 To oNodeListh.ChildNodes.Count - 1
                oNodeh = oNodeListh.ChildNodes(k)

                If (Not oNodeh Is Nothing) Then
                    ' Only the DeductionUs35 child is read; every other child of the schedule is
                    ' ignored.
                    Select Case oNodeh.Name.Replace(strVar, "")
                        Case "DeductionUs35"
                            If oNodeh.HasChildNodes Then
                                For i = 0 To oNodeh.ChildNodes.Count - 1
                                    Dim strTag As String
                                    strTag = oNodeh.ChildNodes(i).Name.Replace(strVar, "")
                                    ' Each recognised tag selects a fixed grid row. For example,
                                    ' Section35_1_iia goes to row 2 and the total TotUs35 goes to
                                    ' row 9.
                                    Select Case strTag
                                        Case "Section35_1_i"
                                            sheet = 0
                                        Case "Section35_1_ii"
                                            sheet = 1
                                        Case "Section35_1_iia"
                                            sheet = 2
                                        Case "Section35_1_iii"
                                            sheet = 3
                                        Case "Section35_1_iv"
                                            sheet = 4
                                        Case "Section35_2AA"
                                            sheet = 5
                                        Case "Section35_2AB"
                                            sheet = 6
                                        Case "Section35_CCC"
                                            sheet = 7
                                        Case "Section35_CCD"
                                            sheet = 8
                                        Case "TotUs35"
                                            sheet = 9
                                    End Select
                                    ' The XmlNodeList indexer returns Nothing for an index out of
                                    ' range, so these checks allow fewer than three values. Val
                                    ' converts the text to a number, giving 0 for empty or
                                    ' non-numeric text; for example, "2500" becomes 2500.
                                    If oNodeh.ChildNodes(i).ChildNodes(0).ChildNodes(0) IsNot Nothing Then
                                        sprDeduction35_Sheet1.Cells(sheet, 1).Value = Val(oNodeh.ChildNodes(i).ChildNodes(0).ChildNodes(0).InnerText)
                                    End If
                                    If oNodeh.ChildNodes(i).ChildNodes(0).ChildNodes(1) IsNot Nothing Then
                                        sprDeduction35_Sheet1.Cells(sheet, 2).Value = Val(oNodeh.ChildNodes(i).ChildNodes(0).ChildNodes(1).InnerText)
                                    End If
                                    If oNodeh.ChildNodes(i).ChildNodes(0).ChildNodes(2) IsNot Nothing Then
                                        sprDeduction35_Sheet1.Cells(sheet, 3).Value = Val(oNodeh.ChildNodes(i).ChildNodes(0).ChildNodes(2).InnerText)
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If

    End Sub
End Class
