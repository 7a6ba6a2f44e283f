' Copies one section of a return XML document into this form. Land and building sales go to
' sprLTCGLand_Sheet1, other capital-gain blocks go to fixed rows of sprLTCG_Sheet1, and treaty
' entries go to sprDeduct9_Sheet1. Totals go to text boxes, and repeating detail lists become rows
' of DataTables. ImportLTCG23 finds the section root, walks its direct children in document order
' and routes each one by its name with the prefix removed. Detail rows carry intAssesseeNo, strAY,
' a cell Tag as Description and the fixed type "ITR-3". When the walk is done it calls
' btnLTCG9_Click, so that handler runs against the filled grids.
Imports System.IO
Imports System.Xml
Imports Microsoft.Office.Interop

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the loaded document, the element-name prefix strVar, the section's root element name
    ''' and a namespace manager for the XPath lookup. It returns nothing; every result is written
    ''' straight into form controls or appended to dtLTCG_LandDed, dtLTCG_Land and dtLTCG_DeemedInc.
    ''' Those tables are only ever added to here, never cleared, so running the import twice on the
    ''' same document adds its detail rows twice.
    ''' </summary>
    Private Sub ImportLTCG23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        '------------------------
        'This Function is used to distribute the data from XML file into their respective locations
        '------------------------
        On Error Resume Next
        ' Despite their names, these three hold single nodes: the current direct child of the
        ' root, the root element itself, and the current grandchild being routed.
        Dim xmlNodeList As XmlNode
        Dim xmlParentNode As XmlNode
        Dim xmlChildNodeList As XmlNode

        Dim idx As Integer, cntr As Integer
        Dim itmcnt As Short
        Dim cntr2 As Short
        Dim srNo As Integer

        Dim dr As DataRow
        Dim StrArr() As String
        Dim strAttr As String


        '------------------------------
        srNo = 4
        ' cntr is not changed anywhere later in this method, so every write to sprLTCG_Sheet1
        ' targets column 4. If a section element appears more than once, the later occurrence
        ' overwrites the earlier values in the same cells.
        cntr = srNo
        idx = srNo
        cntr2 = 0
        ' itmcnt is the next row to fill on sprDeduct9_Sheet1. It starts at row 0 and advances
        ' once for each NRICgDTAA child.
        itmcnt = 0

        ' Finds the first element anywhere in the document whose qualified name is strVar followed
        ' by RootNodeName; nsmgr must resolve any prefix in that name. If the lookup raises or
        ' matches nothing, xmlParentNode stays Nothing, because it was never assigned.
        xmlParentNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' Leaving here also skips the closing btnLTCG9_Click call, so when the section is absent
        ' the grids stay exactly as they were.
        If xmlParentNode Is Nothing Then
            Exit Sub
        End If

        ' A root element with no children skips the loop entirely but still reaches the
        ' btnLTCG9_Click call at the end.
        If xmlParentNode.HasChildNodes Then
            ' Children are visited in document order. Any child whose name matches none of the
            ' cases below falls through the Select and is ignored; this includes text or comment
            ' nodes, whose names are #text or #comment.
            For ctr = 0 To xmlParentNode.ChildNodes.Count - 1
                xmlNodeList = xmlParentNode.ChildNodes(ctr)

                If Not xmlNodeList Is Nothing Then
                    ' Stripping strVar lets every case compare bare element names. Replace removes
                    ' each occurrence of strVar anywhere in the name, not only a leading one.
                    Select Case xmlNodeList.Name.Replace(strVar, "")
                        ' SaleofLandBuild is the only section where each child is a separate item.
                        ' Each property gets its own column on sprLTCGLand_Sheet1, while every
                        ' other section below shares the single column cntr.
                        Case "SaleofLandBuild"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            If xmlNodeList.HasChildNodes Then
                                For I = 0 To xmlNodeList.ChildNodes.Count - 1
                                    xmlChildNodeList = xmlNodeList.ChildNodes(I)

                                    If (I + idx) >= sprLTCGLand_Sheet1.ColumnCount Then
                                        sprLTCGLand_Sheet1.ColumnCount += 1
                                        SprLandWidth(sprLTCGLand_Sheet1)
                                    End If

                                    If Not xmlChildNodeList Is Nothing Then
                                        ' Each field of one property goes to a fixed row in that
                                        ' property's column, copied as raw text without Val. Row 5
                                        ' is not written by this import, and row 11 is filled from
                                        ' the exemption block handled below.
                                        For J As Short = 0 To xmlChildNodeList.ChildNodes.Count - 1
                                            Select Case xmlChildNodeList.ChildNodes(J).Name.Replace(strVar, "")
                                                Case "FullConsideration"
                                                    sprLTCGLand_Sheet1.Cells(2, I + idx).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                Case "PropertyValuation"
                                                    sprLTCGLand_Sheet1.Cells(3, I + idx).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                Case "FullConsideration50C"
                                                    sprLTCGLand_Sheet1.Cells(4, I + idx).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                Case "AquisitCost"
                                                    sprLTCGLand_Sheet1.Cells(6, I + idx).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                Case "ImproveCost"
                                                    sprLTCGLand_Sheet1.Cells(7, I + idx).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                Case "ExpOnTrans"
                                                    sprLTCGLand_Sheet1.Cells(8, I + idx).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                Case "TotalDedn"
                                                    sprLTCGLand_Sheet1.Cells(9, I + idx).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                Case "Balance"
                                                    sprLTCGLand_Sheet1.Cells(10, I + idx).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                ' The exemption block may hold any number of detail
                                                ' entries plus a grand total. Details become rows of
                                                ' dtLTCG_LandDed, and the total becomes a button
                                                ' cell in row 11 of the property's column.
                                                Case "ExemptionOrDednUs54"
                                                    Dim xmlExemptionOrDeduction As XmlNode
                                                    xmlExemptionOrDeduction = xmlChildNodeList.ChildNodes(J)

                                                    ' Entries are handled in document order, so detail
                                                    ' rows are appended to dtLTCG_LandDed in the same
                                                    ' order they appear in the XML.
                                                    For K As Short = 0 To xmlExemptionOrDeduction.ChildNodes.Count - 1
                                                        Select Case xmlExemptionOrDeduction.ChildNodes(K).Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                Dim dr_LTCG_LandDed As DataRow
                                                                Dim xmlExemptionOrDeductionDtls As XmlNode = Nothing

                                                                ' One DataRow is created per detail entry. Its
                                                                ' Description is copied from the Tag of this
                                                                ' property's row-11 cell, so it holds whatever Tag
                                                                ' that cell carries when the import runs.
                                                                dr_LTCG_LandDed = dtLTCG_LandDed.NewRow
                                                                dr_LTCG_LandDed("AssesseeNo") = intAssesseeNo
                                                                dr_LTCG_LandDed("AY") = strAY

                                                                dr_LTCG_LandDed("Description") = sprLTCGLand_Sheet1.Cells(11, I + idx).Tag

                                                                xmlExemptionOrDeductionDtls = xmlExemptionOrDeduction.ChildNodes(K)

                                                                ' Col1 stores the 1-based property number, which
                                                                ' ties the detail row to its column. The property in
                                                                ' column I + idx is number I + 1; for example,
                                                                ' column 6 corresponds to Col1 = 3.
                                                                dr_LTCG_LandDed("Col1") = I + 1
                                                                ' Only ExemptionSecCode and ExemptionAmount are
                                                                ' read, into Col2 and Col3 as text. The row is still
                                                                ' added when neither is present, and those columns
                                                                ' are then left at their defaults.
                                                                For L As Integer = 0 To xmlExemptionOrDeductionDtls.ChildNodes.Count - 1
                                                                    Select Case xmlExemptionOrDeductionDtls.ChildNodes(L).Name.Replace(strVar, "")
                                                                        Case "ExemptionSecCode"
                                                                            dr_LTCG_LandDed("Col2") = xmlExemptionOrDeductionDtls.ChildNodes(L).InnerText
                                                                        Case "ExemptionAmount"
                                                                            dr_LTCG_LandDed("Col3") = xmlExemptionOrDeductionDtls.ChildNodes(L).InnerText
                                                                    End Select
                                                                Next
                                                                dr_LTCG_LandDed("ITRType") = "ITR-3"
                                                                ' The row is appended without checking for an
                                                                ' existing row with the same assessee, year and
                                                                ' property number.
                                                                dtLTCG_LandDed.Rows.Add(dr_LTCG_LandDed)

                                                            Case "ExemptionGrandTotal"
                                                                ' The grand total is shown as a button cell. The
                                                                ' emptiness test reads the InnerText of the whole
                                                                ' ExemptionOrDednUs54 element, which joins the text
                                                                ' of all its descendants. So the caption is
                                                                ' "Details" only when that whole block has no text;
                                                                ' otherwise it is the numeric total, so "15000"
                                                                ' gives the caption 15000.
                                                                Dim ddl9 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If xmlChildNodeList.ChildNodes(J).InnerText = "" Then
                                                                    ddl9.Text = "Details"
                                                                Else
                                                                    ddl9.Text = Val(xmlExemptionOrDeduction.ChildNodes(K).InnerText)
                                                                End If
                                                                ' The cell Value is set to Val of the total in both
                                                                ' cases. An empty total is therefore stored as 0,
                                                                ' and a value such as "12abc" is stored as 12,
                                                                ' because Val stops at the first character it cannot
                                                                ' read as part of a number.
                                                                sprLTCGLand_Sheet1.Cells(11, I + idx).Value = Val(xmlExemptionOrDeduction.ChildNodes(K).InnerText)
                                                                sprLTCGLand_Sheet1.Cells(11, I + idx).CellType = ddl9
                                                        End Select
                                                    Next
                                                ' CapgainonAssets goes to row 12 as raw text, after
                                                ' the row-11 exemption total of the same property.
                                                Case "CapgainonAssets"
                                                    sprLTCGLand_Sheet1.Cells(12, I + idx).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                ' Each TrnsfImmblPrprtyDtls entry becomes one
                                                ' dtLTCG_Land row. It is labelled from the Tag of
                                                ' row 13 in this property's column and numbered Col1
                                                ' = I + 1, as the exemption details are.
                                                Case "TrnsfImmblPrprty"
                                                    Dim xmlPrpyTransfer As XmlNode
                                                    xmlPrpyTransfer = xmlChildNodeList.ChildNodes(J)

                                                    For K As Short = 0 To xmlPrpyTransfer.ChildNodes.Count - 1
                                                        Select Case xmlPrpyTransfer.ChildNodes(K).Name.Replace(strVar, "")
                                                            Case "TrnsfImmblPrprtyDtls"

                                                                Dim xmlPrpyTransferDtls As XmlNode
                                                                xmlPrpyTransferDtls = xmlPrpyTransfer.ChildNodes(K)

                                                                Dim dr_LTCG_Land As DataRow
                                                                dr_LTCG_Land = dtLTCG_Land.NewRow
                                                                dr_LTCG_Land("AssesseeNo") = intAssesseeNo
                                                                dr_LTCG_Land("AY") = strAY

                                                                dr_LTCG_Land("Description") = sprLTCGLand_Sheet1.Cells(13, I + idx).Tag

                                                                dr_LTCG_Land("Col1") = I + 1

                                                                ' Buyer fields map to Col2 through Col7 as raw text.
                                                                ' A field absent from the XML leaves its column at
                                                                ' the default, and the row is still added.
                                                                For L As Integer = 0 To xmlPrpyTransferDtls.ChildNodes.Count - 1
                                                                    Select Case xmlPrpyTransferDtls.ChildNodes(L).Name.Replace(strVar, "")
                                                                        Case "NameOfBuyer"
                                                                            dr_LTCG_Land("Col2") = xmlPrpyTransferDtls.ChildNodes(L).InnerText
                                                                        Case "PANofBuyer"
                                                                            dr_LTCG_Land("Col3") = xmlPrpyTransferDtls.ChildNodes(L).InnerText
                                                                        Case "PercentageShare"
                                                                            dr_LTCG_Land("Col4") = xmlPrpyTransferDtls.ChildNodes(L).InnerText
                                                                        Case "Amount"
                                                                            dr_LTCG_Land("Col5") = xmlPrpyTransferDtls.ChildNodes(L).InnerText
                                                                        Case "AddressOfProperty"
                                                                            dr_LTCG_Land("Col6") = xmlPrpyTransferDtls.ChildNodes(L).InnerText
                                                                        Case "PinCode"
                                                                            dr_LTCG_Land("Col7") = xmlPrpyTransferDtls.ChildNodes(L).InnerText
                                                                    End Select
                                                                Next
                                                                dr_LTCG_Land("ITRType") = "ITR-3"
                                                                dtLTCG_Land.Rows.Add(dr_LTCG_Land)
                                                        End Select
                                                    Next
                                            End Select
                                        Next
                                    End If
                                Next
                            End If

                        Case "SlumpSaleInLtcg"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            If xmlNodeList.HasChildNodes Then
                                For I = 0 To xmlNodeList.ChildNodes.Count - 1
                                    xmlChildNodeList = xmlNodeList.ChildNodes(I)

                                    If Not xmlChildNodeList Is Nothing Then
                                        Select Case xmlChildNodeList.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' FullConsideration and NetWorthOfDivision pass
                                                ' through Val, so an empty or non-numeric value
                                                ' shows as 0. SlumpBalance and CapgainonAssets are
                                                ' copied as raw text.
                                                sprLTCG_Sheet1.Cells(1, cntr).Text = Val(xmlChildNodeList.InnerText)
                                            Case "NetWorthOfDivision"
                                                sprLTCG_Sheet1.Cells(2, cntr).Text = Val(xmlChildNodeList.InnerText)
                                            Case "SlumpBalance"
                                                sprLTCG_Sheet1.Cells(3, cntr).Text = xmlChildNodeList.InnerText
                                            Case "ExemptionOrDednUs54"
                                                ' Each detail entry is handed to ImportCGDeduction
                                                ' with the prefix and the Tag of the label cell at
                                                ' row 4, column 4; what is stored from it is decided
                                                ' in that routine. The grand total goes to row 4 of
                                                ' column cntr as a number.
                                                If xmlChildNodeList.HasChildNodes Then
                                                    Dim xmlExemptionOrDeduction As XmlNode
                                                    For K As Integer = 0 To xmlChildNodeList.ChildNodes.Count - 1
                                                        xmlExemptionOrDeduction = xmlChildNodeList.ChildNodes(K)

                                                        Select Case xmlExemptionOrDeduction.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(4, 4).Tag, strVar, xmlExemptionOrDeduction)
                                                            Case "ExemptionGrandTotal"
                                                                sprLTCG_Sheet1.Cells(4, cntr).Text = Val(xmlExemptionOrDeduction.InnerText)
                                                        End Select
                                                    Next
                                                End If

                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(5, cntr).Text = xmlChildNodeList.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' SaleofBondsDebntr fills rows 7 to 15, and row 8 is not written here.
                        ' Every value except the exemption grand total is copied as raw text.
                        Case "SaleofBondsDebntr"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            If xmlNodeList.HasChildNodes Then
                                For I = 0 To xmlNodeList.ChildNodes.Count - 1
                                    xmlChildNodeList = xmlNodeList.ChildNodes(I)

                                    If Not xmlChildNodeList Is Nothing Then
                                        Select Case xmlChildNodeList.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(7, cntr).Text = xmlChildNodeList.InnerText
                                            ' The DeductSec48 breakdown is nested one level
                                            ' deeper, and its four parts go to rows 9 to 12.
                                            Case "DeductSec48"
                                                For J As Integer = 0 To xmlChildNodeList.ChildNodes.Count - 1
                                                    Select Case xmlChildNodeList.ChildNodes(J).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(9, cntr).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(10, cntr).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(11, cntr).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(12, cntr).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                    End Select
                                                Next

                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(13, cntr).Text = xmlChildNodeList.InnerText

                                            Case "ExemptionOrDednUs54"

                                                ' Same exemption handling as the slump sale, except
                                                ' the label Tag passed to ImportCGDeduction comes
                                                ' from row 14, column 2. The total lands in row 14.
                                                If xmlChildNodeList.HasChildNodes Then
                                                    Dim xmlExemptionOrDeduction As XmlNode
                                                    For K As Integer = 0 To xmlChildNodeList.ChildNodes.Count - 1
                                                        xmlExemptionOrDeduction = xmlChildNodeList.ChildNodes(K)

                                                        Select Case xmlExemptionOrDeduction.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"

                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(14, 2).Tag, strVar, xmlExemptionOrDeduction)
                                                            Case "ExemptionGrandTotal"
                                                                sprLTCG_Sheet1.Cells(14, cntr).Text = Val(xmlExemptionOrDeduction.InnerText)
                                                        End Select
                                                    Next
                                                End If

                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(15, cntr).Text = xmlChildNodeList.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' Proviso112Applicable fills rows 16 to 25. The section code becomes a
                        ' description in row 16, and the nested detail block fills rows 17 and 19
                        ' to 25.
                        Case "Proviso112Applicable"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            If xmlNodeList.HasChildNodes Then
                                For I = 0 To xmlNodeList.ChildNodes.Count - 1
                                    xmlChildNodeList = xmlNodeList.ChildNodes(I)

                                    If Not xmlChildNodeList Is Nothing Then
                                        Select Case xmlChildNodeList.Name.Replace(strVar, "")
                                            Case "Proviso112SectionCode"

                                                ' Only the two codes listed here produce a
                                                ' description. Any other code, including an empty
                                                ' one, clears row 16 instead of leaving an earlier
                                                ' value there.
                                                Select Case xmlChildNodeList.InnerText
                                                    Case "22"
                                                        sprLTCG_Sheet1.Cells(16, cntr).Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% " _
                                                                                              & "without indexation benefit)"
                                                    Case "5ACA1b"
                                                        sprLTCG_Sheet1.Cells(16, cntr).Text = "GDR of an Indian company reffered in sec.115ACA"
                                                    Case Else
                                                        sprLTCG_Sheet1.Cells(16, cntr).Text = ""
                                                End Select

                                            ' The details element is itself a container; its
                                            ' children are routed by name, the same way the other
                                            ' sections route their direct children.
                                            Case "Proviso112Applicabledtls"

                                                If xmlChildNodeList.HasChildNodes Then
                                                    Dim xmlProviso112Dtls As XmlNode
                                                    For K As Integer = 0 To xmlChildNodeList.ChildNodes.Count - 1
                                                        xmlProviso112Dtls = xmlChildNodeList.ChildNodes(K)
                                                        Select Case xmlProviso112Dtls.Name.Replace(strVar, "")

                                                            Case "FullConsideration"
                                                                ' FullConsideration is stored through Value as the
                                                                ' raw string, not through Val, so the cell keeps the
                                                                ' XML text unchanged.
                                                                sprLTCG_Sheet1.Cells(17, cntr).Value = xmlProviso112Dtls.InnerText
                                                            Case "DeductSec48"
                                                                For L As Integer = 0 To xmlProviso112Dtls.ChildNodes.Count - 1
                                                                    Select Case xmlProviso112Dtls.ChildNodes(L).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprLTCG_Sheet1.Cells(19, cntr).Text = xmlProviso112Dtls.ChildNodes(L).InnerText
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(20, cntr).Text = xmlProviso112Dtls.ChildNodes(L).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(21, cntr).Text = xmlProviso112Dtls.ChildNodes(L).InnerText
                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(22, cntr).Text = xmlProviso112Dtls.ChildNodes(L).InnerText
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(23, cntr).Text = xmlProviso112Dtls.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                ' Exemption details again go to ImportCGDeduction,
                                                                ' this time with the label Tag from row 24, column
                                                                ' 2. The grand total is written to row 24 of column
                                                                ' cntr.
                                                                If xmlProviso112Dtls.HasChildNodes Then
                                                                    Dim xmlExemptionOrDeduction As XmlNode
                                                                    For k1 As Short = 0 To xmlProviso112Dtls.ChildNodes.Count - 1
                                                                        xmlExemptionOrDeduction = xmlProviso112Dtls.ChildNodes(k1)
                                                                        Select Case xmlExemptionOrDeduction.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"

                                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(24, 2).Tag, strVar, xmlExemptionOrDeduction)
                                                                            Case "ExemptionGrandTotal"
                                                                                sprLTCG_Sheet1.Cells(24, cntr).Text = Val(xmlExemptionOrDeduction.InnerText)
                                                                        End Select
                                                                    Next

                                                                End If
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(25, cntr).Text = xmlProviso112Dtls.InnerText

                                                        End Select
                                                    Next
                                                End If

                                        End Select
                                    End If
                                Next
                            End If

                        ' SaleOfEquityShareUs112A fills rows 27 to 40. The top-level amounts
                        ' (FullConsideration, BalanceCG, LessLTCGThresholdLimit, CapgainonAssets)
                        ' are stored as numbers through Val. The DeductSec48Sec112A breakdown in
                        ' rows 29 to 36 keeps the XML text.
                        Case "SaleOfEquityShareUs112A"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            If xmlNodeList.HasChildNodes Then
                                For I = 0 To xmlNodeList.ChildNodes.Count - 1
                                    xmlChildNodeList = xmlNodeList.ChildNodes(I)

                                    If Not xmlChildNodeList Is Nothing Then
                                        Select Case xmlChildNodeList.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(27, cntr).Value = Val(xmlChildNodeList.InnerText)
                                            Case "DeductSec48Sec112A"
                                                For J As Integer = 0 To xmlChildNodeList.ChildNodes.Count - 1
                                                    Select Case xmlChildNodeList.ChildNodes(J).Name.Replace(strVar, "")
                                                        Case "CostOfAquisitionWoInd"
                                                            ' The IIf guard puts 0 in place of a missing node;
                                                            ' otherwise the element text goes into the cell
                                                            ' unchanged.
                                                            sprLTCG_Sheet1.Cells(29, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(30, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "LTCAAcquiredBf"
                                                            sprLTCG_Sheet1.Cells(31, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "FairMarketValue"
                                                            sprLTCG_Sheet1.Cells(32, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "FullValueConsdrtn"
                                                            sprLTCG_Sheet1.Cells(33, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(34, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(35, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(36, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(37, cntr).Value = Val(xmlChildNodeList.InnerText)
                                            Case "LessLTCGThresholdLimit"
                                                sprLTCG_Sheet1.Cells(38, cntr).Value = Val(xmlChildNodeList.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                ' The exemption label Tag for this section is read
                                                ' from row 39, column 3, and the grand total goes to
                                                ' row 39.
                                                If xmlChildNodeList.HasChildNodes Then
                                                    Dim xmlExemptionOrDeduction As XmlNode
                                                    For K As Integer = 0 To xmlChildNodeList.ChildNodes.Count - 1
                                                        xmlExemptionOrDeduction = xmlChildNodeList.ChildNodes(K)

                                                        Select Case xmlExemptionOrDeduction.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"

                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(39, 3).Tag, strVar, xmlExemptionOrDeduction)
                                                            Case "ExemptionGrandTotal"
                                                                sprLTCG_Sheet1.Cells(39, cntr).Text = Val(xmlExemptionOrDeduction.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(40, cntr).Value = Val(xmlChildNodeList.InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' NRIProvisoSec48 is flat: its ExemptionOrDednUs54 is a single value
                        ' copied to row 43 as text. It is not a block of details plus a total as
                        ' in the other sections; rows 42 to 44 are filled.
                        Case "NRIProvisoSec48"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            If xmlNodeList.HasChildNodes Then
                                For I = 0 To xmlNodeList.ChildNodes.Count - 1
                                    xmlChildNodeList = xmlNodeList.ChildNodes(I)

                                    If Not xmlChildNodeList Is Nothing Then
                                        Select Case xmlChildNodeList.Name.Replace(strVar, "")
                                            Case "LTCGWithoutBenefit"
                                                sprLTCG_Sheet1.Cells(42, cntr).Value = xmlChildNodeList.InnerText
                                            Case "ExemptionOrDednUs54"
                                                sprLTCG_Sheet1.Cells(43, cntr).Text = xmlChildNodeList.InnerText
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(44, cntr).Text = xmlChildNodeList.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Only NRIOnSec112and115Dtls children are read here, and their fields fill
                        ' rows 45 and 47 to 59. Every entry writes to the same column cntr, so a
                        ' second Dtls entry overwrites the first one's cells.
                        Case "NRIOnSec112and115"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            If xmlNodeList.HasChildNodes Then
                                For I = 0 To xmlNodeList.ChildNodes.Count - 1
                                    xmlChildNodeList = xmlNodeList.ChildNodes(I)

                                    If Not xmlChildNodeList Is Nothing Then
                                        Select Case xmlChildNodeList.Name.Replace(strVar, "")
                                            Case "NRIOnSec112and115Dtls"
                                                If xmlChildNodeList.HasChildNodes Then

                                                    Dim xmlNRIOnSec112and115Dtls As XmlNode
                                                    Dim dr_LTCG As DataRow

                                                    ' Row 46 and row 52 are left unwritten; the cost
                                                    ' breakdown below uses rows 53 to 56.
                                                    For K As Integer = 0 To xmlChildNodeList.ChildNodes.Count - 1
                                                        xmlNRIOnSec112and115Dtls = xmlChildNodeList.ChildNodes(K)
                                                        Select Case xmlNRIOnSec112and115Dtls.Name.Replace(strVar, "")
                                                            Case "SectionCode"
                                                                sprLTCG_Sheet1.Cells(45, cntr).Text = xmlNRIOnSec112and115Dtls.InnerText
                                                            Case "FullValueConsdRecvUnqshr"
                                                                sprLTCG_Sheet1.Cells(47, cntr).Text = xmlNRIOnSec112and115Dtls.InnerText
                                                            Case "FairMrktValueUnqshr"
                                                                sprLTCG_Sheet1.Cells(48, cntr).Text = xmlNRIOnSec112and115Dtls.InnerText
                                                            Case "FullValueConsdSec50CA"
                                                                sprLTCG_Sheet1.Cells(49, cntr).Text = xmlNRIOnSec112and115Dtls.InnerText
                                                            Case "FullValueConsdOthUnqshr"
                                                                sprLTCG_Sheet1.Cells(50, cntr).Text = xmlNRIOnSec112and115Dtls.InnerText
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(51, cntr).Text = xmlNRIOnSec112and115Dtls.InnerText
                                                            Case "DeductSec48"
                                                                For L As Integer = 0 To xmlNRIOnSec112and115Dtls.ChildNodes.Count - 1
                                                                    Select Case xmlNRIOnSec112and115Dtls.ChildNodes(L).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprLTCG_Sheet1.Cells(53, cntr).Text = xmlNRIOnSec112and115Dtls.ChildNodes(L).InnerText
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(54, cntr).Text = xmlNRIOnSec112and115Dtls.ChildNodes(L).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(55, cntr).Text = xmlNRIOnSec112and115Dtls.ChildNodes(L).InnerText
                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(56, cntr).Text = xmlNRIOnSec112and115Dtls.ChildNodes(L).InnerText
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(57, cntr).Value = xmlNRIOnSec112and115Dtls.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                ' Exemption details go to ImportCGDeduction with the
                                                                ' label Tag from row 58, column 2. The grand total
                                                                ' goes to row 58.
                                                                If xmlNRIOnSec112and115Dtls.HasChildNodes Then
                                                                    Dim xmlExemptionOrDeduction As XmlNode
                                                                    For L As Integer = 0 To xmlNRIOnSec112and115Dtls.ChildNodes.Count - 1
                                                                        xmlExemptionOrDeduction = xmlNRIOnSec112and115Dtls.ChildNodes(L)
                                                                        Select Case xmlExemptionOrDeduction.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"

                                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(58, 2).Tag, strVar, xmlExemptionOrDeduction)
                                                                            Case "ExemptionGrandTotal"
                                                                                sprLTCG_Sheet1.Cells(58, cntr).Text = Val(xmlExemptionOrDeduction.InnerText)
                                                                        End Select
                                                                    Next
                                                                End If

                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(59, cntr).Text = xmlNRIOnSec112and115Dtls.InnerText

                                                        End Select
                                                    Next
                                                End If

                                        End Select
                                    End If
                                Next
                            End If

                        ' Same layout as SaleOfEquityShareUs112A, shifted down by 34 rows: its
                        ' FullConsideration in row 27 appears here in row 61, and CapgainonAssets
                        ' in row 40 appears in row 74.
                        Case "NRISaleOfEquityShareUs112A"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            If xmlNodeList.HasChildNodes Then
                                For I = 0 To xmlNodeList.ChildNodes.Count - 1
                                    xmlChildNodeList = xmlNodeList.ChildNodes(I)

                                    If Not xmlChildNodeList Is Nothing Then
                                        Select Case xmlChildNodeList.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(61, cntr).Value = Val(xmlChildNodeList.InnerText)
                                            Case "DeductSec48Sec112A"
                                                For J As Integer = 0 To xmlChildNodeList.ChildNodes.Count - 1
                                                    Select Case xmlChildNodeList.ChildNodes(J).Name.Replace(strVar, "")
                                                        Case "CostOfAquisitionWoInd"
                                                            sprLTCG_Sheet1.Cells(63, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(64, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "LTCAAcquiredBf"
                                                            sprLTCG_Sheet1.Cells(65, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "FairMarketValue"
                                                            sprLTCG_Sheet1.Cells(66, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "FullValueConsdrtn"
                                                            sprLTCG_Sheet1.Cells(67, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(68, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(69, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(70, cntr).Text = IIf(xmlChildNodeList.ChildNodes(J) Is Nothing, 0, xmlChildNodeList.ChildNodes(J).InnerText)
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(71, cntr).Value = Val(xmlChildNodeList.InnerText)
                                            Case "LessLTCGThresholdLimit"
                                                sprLTCG_Sheet1.Cells(72, cntr).Value = Val(xmlChildNodeList.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If xmlChildNodeList.HasChildNodes Then
                                                    Dim xmlExemptionOrDeduction As XmlNode
                                                    For K As Integer = 0 To xmlChildNodeList.ChildNodes.Count - 1
                                                        xmlExemptionOrDeduction = xmlChildNodeList.ChildNodes(K)

                                                        Select Case xmlExemptionOrDeduction.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"

                                                                ' The exemption label Tag comes from row 73, column
                                                                ' 2, and the grand total goes to row 73.
                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(73, 2).Tag, strVar, xmlExemptionOrDeduction)
                                                            Case "ExemptionGrandTotal"
                                                                sprLTCG_Sheet1.Cells(73, cntr).Text = Val(xmlExemptionOrDeduction.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(74, cntr).Value = Val(xmlChildNodeList.InnerText)

                                        End Select
                                    End If
                                Next
                            End If

                        ' NRISaleofForeignAsset copies six plain values, as raw text, into rows 76
                        ' to 81.
                        Case "NRISaleofForeignAsset"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            If xmlNodeList.HasChildNodes Then
                                For I = 0 To xmlNodeList.ChildNodes.Count - 1
                                    xmlChildNodeList = xmlNodeList.ChildNodes(I)

                                    If Not xmlChildNodeList Is Nothing Then
                                        Select Case xmlChildNodeList.Name.Replace(strVar, "")
                                            Case "SaleonSpecAsset"
                                                sprLTCG_Sheet1.Cells(76, cntr).Text = xmlChildNodeList.InnerText
                                            Case "DednSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(77, cntr).Text = xmlChildNodeList.InnerText
                                            Case "BalonSpeciAsset"
                                                sprLTCG_Sheet1.Cells(78, cntr).Text = xmlChildNodeList.InnerText
                                            Case "SaleOtherSpecAsset"
                                                sprLTCG_Sheet1.Cells(79, cntr).Text = xmlChildNodeList.InnerText
                                            Case "DednOtherSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(80, cntr).Text = xmlChildNodeList.InnerText
                                            Case "BalOtherthanSpecAsset"
                                                sprLTCG_Sheet1.Cells(81, cntr).Text = xmlChildNodeList.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' SaleofAssetNA fills rows 84 to 96. It has the same field shape as the
                        ' NRIOnSec112and115 details, except that no section code is read.
                        Case "SaleofAssetNA"

                            'Sale of Bonds of Global depository receipt touched (115-ACA 1(b proviso)-not applicable).
                            '-----------------------------------------------------------------
                            If xmlNodeList.HasChildNodes Then
                                For I = 0 To xmlNodeList.ChildNodes.Count - 1
                                    xmlChildNodeList = xmlNodeList.ChildNodes(I)

                                    If Not xmlChildNodeList Is Nothing Then
                                        Select Case xmlChildNodeList.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprLTCG_Sheet1.Cells(84, cntr).Text = xmlChildNodeList.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprLTCG_Sheet1.Cells(85, cntr).Text = xmlChildNodeList.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprLTCG_Sheet1.Cells(86, cntr).Text = xmlChildNodeList.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprLTCG_Sheet1.Cells(87, cntr).Text = xmlChildNodeList.InnerText
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(88, cntr).Text = xmlChildNodeList.InnerText
                                            Case "DeductSec48"
                                                For J As Integer = 0 To xmlChildNodeList.ChildNodes.Count - 1
                                                    Select Case xmlChildNodeList.ChildNodes(J).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(90, cntr).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(91, cntr).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(92, cntr).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(93, cntr).Text = xmlChildNodeList.ChildNodes(J).InnerText
                                                    End Select
                                                Next

                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(94, cntr).Text = xmlChildNodeList.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If xmlChildNodeList.HasChildNodes Then
                                                    Dim xmlExemptionOrDeduction As XmlNode
                                                    For K As Integer = 0 To xmlChildNodeList.ChildNodes.Count - 1
                                                        xmlExemptionOrDeduction = xmlChildNodeList.ChildNodes(K)

                                                        Select Case xmlExemptionOrDeduction.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"

                                                                ' The exemption label Tag comes from row 95, column
                                                                ' 2, and the grand total goes to row 95.
                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(95, 2).Tag, strVar, xmlExemptionOrDeduction)
                                                            Case "ExemptionGrandTotal"
                                                                sprLTCG_Sheet1.Cells(95, cntr).Text = Val(xmlExemptionOrDeduction.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(96, cntr).Text = xmlChildNodeList.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' The whole element text is copied to row 97 without any conversion.
                        Case "UnutilizedLtcgFlag"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            sprLTCG_Sheet1.Cells(97, cntr).Text = xmlNodeList.InnerText

                        ' A single dtLTCG_DeemedInc row is built for the whole block. Each child
                        ' writes into the same Col1 to Col5, so the row ends up with the last
                        ' child's fields, or with an earlier child's value where the last child
                        ' lacks that field. Amt meanwhile adds up AmtUnutilized across all
                        ' children.
                        Case "UnutilizedCg"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            If xmlNodeList.HasChildNodes Then
                                Dim xmlCapGain As XmlNode
                                Dim dr_LTCG_DeemedInc As DataRow
                                Dim Amt As Double = 0
                                dr_LTCG_DeemedInc = dtLTCG_DeemedInc.NewRow
                                dr_LTCG_DeemedInc("AssesseeNo") = intAssesseeNo
                                dr_LTCG_DeemedInc("AY") = strAY

                                ' Description is copied from the Tag of row 98, column 2, which is
                                ' the same row that later shows the summed amount.
                                dr_LTCG_DeemedInc("Description") = sprLTCG_Sheet1.Cells(98, 2).Tag

                                For I = 0 To xmlNodeList.ChildNodes.Count - 1
                                    xmlCapGain = xmlNodeList.ChildNodes(I)
                                    For J As Integer = 0 To xmlCapGain.ChildNodes.Count - 1
                                        Select Case xmlCapGain.ChildNodes(J).Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                dr_LTCG_DeemedInc("Col1") = xmlCapGain.ChildNodes(J).InnerText
                                            Case "SectionClmd"
                                                dr_LTCG_DeemedInc("Col2") = xmlCapGain.ChildNodes(J).InnerText
                                            Case "YrInWhichAssetAcq"
                                                ' A year of at least four characters becomes a
                                                ' two-year span: "2019" yields "19", plus one gives
                                                ' 20, so Col3 becomes "2019-20". Shorter text leaves
                                                ' Col3 unset.
                                                If Len(xmlCapGain.ChildNodes(J).InnerText) >= 4 Then
                                                    dr_LTCG_DeemedInc("Col3") = xmlCapGain.ChildNodes(J).InnerText & "-" & (Val(xmlCapGain.ChildNodes(J).InnerText.Substring(2, 2)) + 1).ToString
                                                End If
                                            Case "AmtUtilized"
                                                ' AmtUtilized and AmtUnutilized are stored as
                                                ' numbers through Val. Only the unutilized amount
                                                ' feeds the running total.
                                                dr_LTCG_DeemedInc("Col4") = Val(xmlCapGain.ChildNodes(J).InnerText)
                                            Case "AmtUnutilized"
                                                dr_LTCG_DeemedInc("Col5") = Val(xmlCapGain.ChildNodes(J).InnerText)
                                                Amt += Val(xmlCapGain.ChildNodes(J).InnerText)
                                        End Select
                                    Next
                                Next
                                dr_LTCG_DeemedInc("ITRType") = "ITR-3"
                                dtLTCG_DeemedInc.Rows.Add(dr_LTCG_DeemedInc)
                                ' Row 98 receives the sum. For example, two children with 1000 and
                                ' 2500 unutilized give Amt = 3500, while Col5 holds only 2500. The
                                ' sum is 0 when no child carries AmtUnutilized.
                                sprLTCG_Sheet1.Cells(98, cntr).Value = Amt
                            End If

                        ' AmtDeemedLtcg and TotalAmtDeemedLtcg are single values, copied as text
                        ' to rows 99 and 100.
                        Case "AmtDeemedLtcg"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            sprLTCG_Sheet1.Cells(99, cntr).Text = xmlNodeList.InnerText

                        Case "TotalAmtDeemedLtcg"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            sprLTCG_Sheet1.Cells(100, cntr).Text = xmlNodeList.InnerText
                        ' The three pass-through values go, in this order, to rows 101, 102 and
                        ' 103 as raw text.
                        Case "PassThrIncNatureLTCG"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            sprLTCG_Sheet1.Cells(101, cntr).Text = xmlNodeList.InnerText

                        Case "PassThrIncNatureLTCG10Per"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            sprLTCG_Sheet1.Cells(102, cntr).Text = xmlNodeList.InnerText
                        Case "PassThrIncNatureLTCG20Per"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            sprLTCG_Sheet1.Cells(103, cntr).Text = xmlNodeList.InnerText
                        ' Each NRICgDTAA child is one treaty entry, written to one row of
                        ' sprDeduct9_Sheet1 across columns 0 to 9, starting at row 0. itmcnt
                        ' advances after every child, so a child with none of the listed fields
                        ' leaves a blank row.
                        Case "NRICgDTAA"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            If xmlNodeList.HasChildNodes Then
                                Dim xmlCapGain As XmlNode
                                For I = 0 To xmlNodeList.ChildNodes.Count - 1
                                    xmlCapGain = xmlNodeList.ChildNodes(I)
                                    For J As Integer = 0 To xmlCapGain.ChildNodes.Count - 1
                                        Select Case xmlCapGain.ChildNodes(J).Name.Replace(strVar, "")
                                            Case "DTAAamt"
                                                sprDeduct9_Sheet1.Cells(itmcnt, 0).Text = xmlCapGain.ChildNodes(J).InnerText
                                            Case "ItemNoincl"
                                                sprDeduct9_Sheet1.Cells(itmcnt, 1).Text = xmlCapGain.ChildNodes(J).InnerText
                                            Case "CountryName"
                                                sprDeduct9_Sheet1.Cells(itmcnt, 2).Text = xmlCapGain.ChildNodes(J).InnerText
                                            Case "CountryCode"
                                                sprDeduct9_Sheet1.Cells(itmcnt, 3).Text = xmlCapGain.ChildNodes(J).InnerText
                                            Case "DTAAarticle"
                                                sprDeduct9_Sheet1.Cells(itmcnt, 4).Text = xmlCapGain.ChildNodes(J).InnerText
                                            Case "RateAsPerTreaty"
                                                sprDeduct9_Sheet1.Cells(itmcnt, 5).Text = xmlCapGain.ChildNodes(J).InnerText
                                            Case "TaxRescertifiedFlag"
                                                ' Only an exact "Y" becomes "Yes". Any other value,
                                                ' including "y" or an empty flag, is shown as "No".
                                                sprDeduct9_Sheet1.Cells(itmcnt, 6).Text = IIf(xmlCapGain.ChildNodes(J).InnerText = "Y", "Yes", "No")
                                            Case "SecITAct"
                                                sprDeduct9_Sheet1.Cells(itmcnt, 7).Text = xmlCapGain.ChildNodes(J).InnerText
                                            Case "RateAsPerITAct"
                                                sprDeduct9_Sheet1.Cells(itmcnt, 8).Text = xmlCapGain.ChildNodes(J).InnerText
                                            Case "ApplicableRate"
                                                sprDeduct9_Sheet1.Cells(itmcnt, 9).Text = xmlCapGain.ChildNodes(J).InnerText
                                        End Select
                                    Next
                                    itmcnt += 1
                                Next
                            End If

                        ' The three totals go straight into text boxes as raw text rather than
                        ' into a grid.
                        Case "TotalAmtNotTaxUsDTAALtcg"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            txtLTCGNotChargeableTaxDTAA.Text = xmlNodeList.InnerText

                        Case "TotalAmtTaxUsDTAALtcg"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            txtLTCGSpecialRateIndiaDTAA.Text = xmlNodeList.InnerText

                        Case "TotalLTCG"
                            '------------------------
                            'This Function is used to assign the value from Xml file to its respective locations
                            '------------------------
                            txtTotalLTCG.Text = xmlNodeList.InnerText

                    End Select
                End If
            Next
        End If
        ' Calls the btnLTCG9_Click handler directly, passing a new Object as sender and new
        ' EventArgs. Because it runs after every child has been processed, it sees all the
        ' imported values. It is reached only when the root element was found.
        btnLTCG9_Click(New Object, New EventArgs)
    End Sub


End Class
