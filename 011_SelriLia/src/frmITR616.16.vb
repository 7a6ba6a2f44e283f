' Three import routines copy numeric figures from an XML document into spreadsheet grids on this
' form. Each one takes the document, a prefix string, a root element name and a namespace manager.
' It finds the first matching element anywhere in the document, strips the prefix from child
' element names, and maps the names it recognises to fixed cells of one sheet, parsing the text
' with Val. The routines write to different sheets and share no state, so their call order does
' not matter, and each overwrites only the cells it maps. Errors are skipped statement by
' statement, so a short or malformed element leaves its cells unchanged instead of stopping the
' import.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.Xml

Partial Public Class frmITR616
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Fills rows 0 to 9 of the section 35 deduction sheet. It reads only the DeductionUs35 child
	''' of the root element and ignores all other children.
	''' </summary>
	Private Sub ImportScheduleESR(ByRef XmlDoc As XmlDocument, ByVal strVar As String, _
                                ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
		
		Dim node As XmlNode
		Dim xmlnodelist As XmlNode
		Dim i As Integer
		Dim j As Integer
		
		' With this setting, any failing statement, such as reading a child that is not there, is
		' skipped and the loop carries on.
		On Error Resume Next
		Dim RowNo As Integer
		' The prefix is joined to the root name, so a qualified name such as "ns:Root" only
		' resolves if nsmgr already knows that prefix.
		xmlnodelist = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
		
		If xmlnodelist Is Nothing Then Exit Sub
		
		'~~~ Either no child nodes or reached leaf node
		If xmlnodelist.HasChildNodes = True Then
			For j = 0 To xmlnodelist.ChildNodes.Count - 1
				node = xmlnodelist.ChildNodes(j)
				
				If Not node Is Nothing Then
					' Child names are compared after the prefix is removed, so the case labels
					' below hold bare element names.
					Select Case node.Name.Replace(strVar, "")
						
						Case "DeductionUs35"
							If node.HasChildNodes Then
								For i = 0 To node.ChildNodes.Count - 1
									' RowNo is never reset for each child. An element whose name
									' matches no case is written to the row chosen for the
									' previous element, or to row 0 if it comes first.
									Select Case (node.ChildNodes(i).Name.Replace(strVar, ""))
										Case "Section35_1_i"
											RowNo = 0
										Case "Section35_1_ii"
											RowNo = 1
										Case "Section35_1_iia"
											RowNo = 2
										Case "Section35_1_iii"
											RowNo = 3
										Case "Section35_1_iv"
											RowNo = 4
										Case "Section35_2AA"
											RowNo = 5
										Case "Section35_2AB"
											RowNo = 6
										Case "Section35_CCC"
											RowNo = 7
										Case "Section35_CCD"
											RowNo = 8
										Case "TotUs35"
											RowNo = 9
									End Select
									
									'Details
									If Not node.ChildNodes(i).ChildNodes(0).ChildNodes(0) Is Nothing Then
										' The first child of each section element holds three
										' figures, which go to columns 1 to 3 in document order.
										' Val turns "1500" into 1500, "12abc" into 12 and empty
										' text into 0.
										sprDeduction35_Sheet1.Cells(RowNo, 1).Value = Val(node.ChildNodes(i).ChildNodes(0).ChildNodes(0).InnerText)
									End If
									If Not node.ChildNodes(i).ChildNodes(0).ChildNodes(1) Is Nothing Then
										sprDeduction35_Sheet1.Cells(RowNo, 2).Value = Val(node.ChildNodes(i).ChildNodes(0).ChildNodes(1).InnerText)
									End If
									If Not node.ChildNodes(i).ChildNodes(0).ChildNodes(2) Is Nothing Then
										sprDeduction35_Sheet1.Cells(RowNo, 3).Value = Val(node.ChildNodes(i).ChildNodes(0).ChildNodes(2).InnerText)
									End If
								Next i
							End If
					End Select
				End If
			Next j
		End If
		
	End Sub
	
	''' <summary>
	''' Fills column 2 of the DCG sheet from the SummaryFromDeprSchCG element. Names that match no
	''' case are ignored, so unknown elements change no cells.
	''' </summary>
	Private Sub ImportScheduleDCG(ByRef XmlDoc As XmlDocument, ByVal strVar As String, _
                                ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
		
		Dim node As XmlNode
		Dim Innernode As XmlNode
		Dim xmlnodelist As XmlNode
		Dim i As Integer
		Dim j As Integer
		
		On Error Resume Next
		Dim shIndex As Integer
		' Every value in this routine goes into the same column. Only the row depends on which
		' element is being read.
		shIndex = 2
		xmlnodelist = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
		
		If xmlnodelist Is Nothing Then Exit Sub
		
		'~~~ Either no child nodes or reached leaf node
		If xmlnodelist.HasChildNodes = True Then
			For j = 0 To xmlnodelist.ChildNodes.Count - 1
				node = xmlnodelist.ChildNodes(j)
				
				If Not node Is Nothing Then
					Select Case node.Name.Replace(strVar, "")
						
						Case "SummaryFromDeprSchCG"
							If node.HasChildNodes Then
								For i = 0 To node.ChildNodes.Count - 1
									Innernode = node.ChildNodes(i)
									If Not Innernode Is Nothing Then
										Select Case (Innernode.Name.Replace(strVar, ""))
											Case "PlantMachinerySummaryCG"
												' Values are taken by position, not by name, so the
												' eight children must appear in this order. A
												' missing child makes only its own row's assignment
												' fail and be skipped.
												sprDCG_Sheet1.Cells(1, shIndex).Value = Val(Innernode.ChildNodes(0).InnerText)
												sprDCG_Sheet1.Cells(2, shIndex).Value = Val(Innernode.ChildNodes(1).InnerText)
												sprDCG_Sheet1.Cells(3, shIndex).Value = Val(Innernode.ChildNodes(2).InnerText)
												sprDCG_Sheet1.Cells(4, shIndex).Value = Val(Innernode.ChildNodes(3).InnerText)
												sprDCG_Sheet1.Cells(5, shIndex).Value = Val(Innernode.ChildNodes(4).InnerText)
												sprDCG_Sheet1.Cells(6, shIndex).Value = Val(Innernode.ChildNodes(5).InnerText)
												sprDCG_Sheet1.Cells(7, shIndex).Value = Val(Innernode.ChildNodes(6).InnerText)
												sprDCG_Sheet1.Cells(8, shIndex).Value = Val(Innernode.ChildNodes(7).InnerText)
											Case "BuildingSummaryCG"
												' The building figures go to rows 10 to 13. Row 9 is
												' never written, so it keeps whatever it held
												' before.
												sprDCG_Sheet1.Cells(10, shIndex).Value = Val(Innernode.ChildNodes(0).InnerText)
												sprDCG_Sheet1.Cells(11, shIndex).Value = Val(Innernode.ChildNodes(1).InnerText)
												sprDCG_Sheet1.Cells(12, shIndex).Value = Val(Innernode.ChildNodes(2).InnerText)
												sprDCG_Sheet1.Cells(13, shIndex).Value = Val(Innernode.ChildNodes(3).InnerText)
											Case "FurnitureSummary"
												' InnerText joins the text of all descendants, so
												' this element should hold a single number, or Val
												' reads only the leading digits of the joined text.
												sprDCG_Sheet1.Cells(14, shIndex).Value = Val(Innernode.InnerText)
											Case "IntangibleAssetSummary"
												sprDCG_Sheet1.Cells(15, shIndex).Value = Val(Innernode.InnerText)
											Case "ShipsSummary"
												sprDCG_Sheet1.Cells(16, shIndex).Value = Val(Innernode.InnerText)
											Case "TotalDepreciation"
												sprDCG_Sheet1.Cells(17, shIndex).Value = Val(Innernode.InnerText)
										End Select
									End If
								Next i
							End If
					End Select
				End If
			Next j
		End If
		
	End Sub

    ''' <summary>
    ''' Uses the same layout as ImportScheduleDCG, but on the DEP sheet. It reads the
    ''' SummaryFromDeprSch element and the child names without the CG suffix. The two routines must
    ''' be kept in step if the row layout changes.
    ''' </summary>
    Private Sub ImportScheduleDEP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, _
                                ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        Dim node As XmlNode
        Dim Innernode As XmlNode
        Dim xmlnodelist As XmlNode
        Dim i As Integer
        Dim j As Integer

        On Error Resume Next
        Dim shIndex As Integer
        shIndex = 2
        xmlnodelist = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        If xmlnodelist Is Nothing Then Exit Sub

        '~~~ Either no child nodes or reached leaf node
        If xmlnodelist.HasChildNodes = True Then
            For j = 0 To xmlnodelist.ChildNodes.Count - 1
                node = xmlnodelist.ChildNodes(j)

                If Not node Is Nothing Then
                    Select Case node.Name.Replace(strVar, "")

                        Case "SummaryFromDeprSch"
                            If node.HasChildNodes Then
                                For i = 0 To node.ChildNodes.Count - 1
                                    Innernode = node.ChildNodes(i)
                                    If Not Innernode Is Nothing Then
                                        Select Case (Innernode.Name.Replace(strVar, ""))
                                            Case "PlantMachinerySummary"
                                                ' Plant and machinery children 0 to 7 go to rows 1
                                                ' to 8 of column 2. For example, a fourth child
                                                ' holding "2500" sets row 4 to 2500.
                                                sprDEP_Sheet1.Cells(1, shIndex).Value = Val(Innernode.ChildNodes(0).InnerText)
                                                sprDEP_Sheet1.Cells(2, shIndex).Value = Val(Innernode.ChildNodes(1).InnerText)
                                                sprDEP_Sheet1.Cells(3, shIndex).Value = Val(Innernode.ChildNodes(2).InnerText)
                                                sprDEP_Sheet1.Cells(4, shIndex).Value = Val(Innernode.ChildNodes(3).InnerText)
                                                sprDEP_Sheet1.Cells(5, shIndex).Value = Val(Innernode.ChildNodes(4).InnerText)
                                                sprDEP_Sheet1.Cells(6, shIndex).Value = Val(Innernode.ChildNodes(5).InnerText)
                                                sprDEP_Sheet1.Cells(7, shIndex).Value = Val(Innernode.ChildNodes(6).InnerText)
                                                sprDEP_Sheet1.Cells(8, shIndex).Value = Val(Innernode.ChildNodes(7).InnerText)
                                            Case "BuildingSummary"
                                                sprDEP_Sheet1.Cells(10, shIndex).Value = Val(Innernode.ChildNodes(0).InnerText)
                                                sprDEP_Sheet1.Cells(11, shIndex).Value = Val(Innernode.ChildNodes(1).InnerText)
                                                sprDEP_Sheet1.Cells(12, shIndex).Value = Val(Innernode.ChildNodes(2).InnerText)
                                                sprDEP_Sheet1.Cells(13, shIndex).Value = Val(Innernode.ChildNodes(3).InnerText)
                                            Case "FurnitureSummary"
                                                sprDEP_Sheet1.Cells(14, shIndex).Value = Val(Innernode.InnerText)
                                            Case "IntangibleAssetSummary"
                                                sprDEP_Sheet1.Cells(15, shIndex).Value = Val(Innernode.InnerText)
                                            Case "ShipsSummary"
                                                sprDEP_Sheet1.Cells(16, shIndex).Value = Val(Innernode.InnerText)
                                            Case "TotalDepreciation"
                                                sprDEP_Sheet1.Cells(17, shIndex).Value = Val(Innernode.InnerText)
                                        End Select
                                    End If
                                Next i
                            End If
                    End Select
                End If
            Next j
        End If

    End Sub

End Class
