' Three import routines copy sections of an XML return document into this form's spreadsheet
' grids, text boxes and masked date box. Each one finds its section with the XPath "//" plus the
' prefix plus the root node name, resolved through the namespace manager it is given. It then
' removes the prefix from each child element's name and picks the target field with Select Case.
' Fields are mostly read by element name, but some groups are read by child position, so the XML
' must keep the expected child order. On Error Resume Next makes each routine skip any failing
' statement and carry on. ImportScheduleHP ends by calling the house property change handler so
' the grid reacts to the imported values.
#Region "Imports directives"
Imports System.Xml
Imports FarPoint.Win
Imports FarPoint.Win.Spread
#End Region

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "Import Verification"
    ''' <summary>
    ''' Each PropertyDetails child fills one column of sprHouseProperty_Sheet1 at rows 0 to 18, in
    ''' column child index + 1. Its co-owner and tenant entries become rows on two other sheets,
    ''' tagged with the property's HPSNo.
    ''' </summary>
    Private Sub ImportScheduleHP(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' A statement that throws is skipped and its target cell keeps its old content. Examples
        ' are indexing a missing child and then reading InnerText, or calling CDbl on text that is
        ' not a number.
        On Error Resume Next
        Dim XmlNodeScheduleHP As XmlNode
        XmlNodeScheduleHP = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' These are row indexes on the co-owner and tenant sheets. They keep running across all
        ' properties in the section and are not reset for each property, so rows from later
        ' properties follow the rows already written.
        Dim ColumnCountITR2CoOwnerProp As Integer = 0
        Dim ColumnCountTenantDetails As Integer = 0

        If XmlNodeScheduleHP Is Nothing Then Exit Sub
        If XmlNodeScheduleHP.HasChildNodes() Then
            Dim ChildNode As XmlNode
            Dim intPropCoOwnedNo As Integer

            ' PropertyCount counts every child of the section, including the total elements
            ' handled below. So the column number comes from a property's position among all
            ' siblings, not from a count of PropertyDetails elements alone.
            For PropertyCount As Integer = 0 To XmlNodeScheduleHP.ChildNodes.Count - 1
                ChildNode = XmlNodeScheduleHP.ChildNodes(PropertyCount)
                If Not ChildNode Is Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "PropertyDetails"
                            ' HPAdvanceNext is called before any write when the target column
                            ' would be the last one or beyond. For example, with ColumnCount 3 the
                            ' third child (PropertyCount 2) meets 2 >= 2 and triggers the call
                            ' before column 3 is written.
                            If PropertyCount >= sprHouseProperty_Sheet1.ColumnCount - 1 Then HPAdvanceNext()
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode1 As XmlNode
                                ' The property number is reset for each property. Co-owner or
                                ' tenant rows read before the HPSNo element, or rows of a property
                                ' with no HPSNo, are tagged 0.
                                intPropCoOwnedNo = 0
                                For PropertyDetailCount As Integer = 0 To ChildNode.ChildNodes.Count - 1

                                    ChildNode1 = ChildNode.ChildNodes(PropertyDetailCount)
                                    If Not ChildNode1 Is Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            ' The text is converted to Integer on assignment. Text
                                            ' that is not a number raises an error, so the
                                            ' statement is skipped and the number stays 0.
                                            Case "HPSNo" : intPropCoOwnedNo = ChildNode1.ChildNodes(0).InnerText
                                            Case "AddressDetail"
                                                ' The address children are read by position: 0, 1
                                                ' and 3 go to rows 0, 1 and 3 unchanged. Child 2 is
                                                ' passed through TPITRMod1.DecodeState before it is
                                                ' put in row 2.
                                                sprHouseProperty_Sheet1.Cells(0, PropertyCount + 1).Text = ChildNode1.ChildNodes(0).InnerText
                                                sprHouseProperty_Sheet1.Cells(1, PropertyCount + 1).Text = ChildNode1.ChildNodes(1).InnerText
                                                sprHouseProperty_Sheet1.Cells(2, PropertyCount + 1).Text = TPITRMod1.DecodeState(ChildNode1.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(3, PropertyCount + 1).Text = ChildNode1.ChildNodes(3).InnerText
                                            Case "PropCoOwnedFlg"
                                                ' Only the exact text "YES" ticks the cell. Any
                                                ' other value, including lower case or empty text,
                                                ' sets it to False.
                                                If ChildNode1.InnerText = "YES" Then
                                                    sprHouseProperty_Sheet1.Cells(4, PropertyCount + 1).Value = True
                                                Else
                                                    sprHouseProperty_Sheet1.Cells(4, PropertyCount + 1).Value = False
                                                End If
                                            Case "AssessePercentShareProp"
                                                ' The share arrives as a whole percentage and is
                                                ' stored as a fraction, so "50" becomes 0.5. Text
                                                ' that is not a number makes CDbl throw, and the
                                                ' cell keeps its previous value.
                                                sprHouseProperty_Sheet1.Cells(5, PropertyCount + 1).Value = CDbl(ChildNode1.ChildNodes(0).InnerText) / 100
                                            Case "CoOwners"
                                                ' Each CoOwners element writes one row: the current
                                                ' property number, then children 1 and 2 as text.
                                                ' Child 0 is not read.
                                                sprITR2CoOwnerProp_Sheet1.Cells(ColumnCountITR2CoOwnerProp, 0).Text = intPropCoOwnedNo
                                                sprITR2CoOwnerProp_Sheet1.Cells(ColumnCountITR2CoOwnerProp, 1).Text = ChildNode1.ChildNodes(1).InnerText
                                                sprITR2CoOwnerProp_Sheet1.Cells(ColumnCountITR2CoOwnerProp, 2).Text = ChildNode1.ChildNodes(2).InnerText
                                                ' The share is divided by 100, as in the property
                                                ' sheet, and the Double is turned into text. The
                                                ' increment is a separate statement after the colon,
                                                ' so the row index still advances if the share
                                                ' conversion fails.
                                                sprITR2CoOwnerProp_Sheet1.Cells(ColumnCountITR2CoOwnerProp, 3).Text = CDbl(ChildNode1.ChildNodes(3).InnerText) / 100 : ColumnCountITR2CoOwnerProp += 1
                                            Case "ifLetOut"
                                                ' Y, N and D map to the three occupancy labels. Any
                                                ' other code leaves row 6 of that column as it was.
                                                If ChildNode1.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, PropertyCount + 1).Text = "Let out"
                                                ElseIf ChildNode1.InnerText = "N" Then
                                                    sprHouseProperty_Sheet1.Cells(6, PropertyCount + 1).Text = "Self-Occupied"
                                                ElseIf ChildNode1.InnerText = "D" Then
                                                    sprHouseProperty_Sheet1.Cells(6, PropertyCount + 1).Text = "Deemed let out"
                                                End If
                                            Case "TenantDetails"
                                                ' Each TenantDetails element adds one row tagged
                                                ' with the current property number. Children 1 and 2
                                                ' go to columns 1 and 2, and child 0 is not read.
                                                ' The counter after the colon advances even if the
                                                ' column 2 statement fails.
                                                sprTenantDetails_Sheet1.Cells(ColumnCountTenantDetails, 0).Text = intPropCoOwnedNo
                                                sprTenantDetails_Sheet1.Cells(ColumnCountTenantDetails, 1).Text = IIf(ChildNode1.ChildNodes(1) Is Nothing, "", ChildNode1.ChildNodes(1).InnerText)
                                                sprTenantDetails_Sheet1.Cells(ColumnCountTenantDetails, 2).Text = IIf(ChildNode1.ChildNodes(2) Is Nothing, "", ChildNode1.ChildNodes(2).InnerText) : ColumnCountTenantDetails += 1
                                            ' Tenant name and PAN can also appear as direct
                                            ' children of PropertyDetails. These go to rows 7 and
                                            ' 8 of the property column instead of the tenant
                                            ' sheet.
                                            Case "NameofTenant" : sprHouseProperty_Sheet1.Cells(7, PropertyCount + 1).Text = ChildNode1.InnerText
                                            Case "PANofTenant" : sprHouseProperty_Sheet1.Cells(8, PropertyCount + 1).Text = ChildNode1.InnerText
                                            Case "Rentdetails"
                                                ' The ten rent children are mapped by position into
                                                ' rows 9 to 18. Val takes the leading numeric part
                                                ' of the text and returns 0 when there is none, so
                                                ' "abc" stores 0. A missing child throws, and that
                                                ' row is left unchanged.
                                                sprHouseProperty_Sheet1.Cells(9, PropertyCount + 1).Value = Val(ChildNode1.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(10, PropertyCount + 1).Value = Val(ChildNode1.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(11, PropertyCount + 1).Value = Val(ChildNode1.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(12, PropertyCount + 1).Value = Val(ChildNode1.ChildNodes(3).InnerText)
                                                sprHouseProperty_Sheet1.Cells(13, PropertyCount + 1).Value = Val(ChildNode1.ChildNodes(4).InnerText)
                                                sprHouseProperty_Sheet1.Cells(14, PropertyCount + 1).Value = Val(ChildNode1.ChildNodes(5).InnerText)
                                                sprHouseProperty_Sheet1.Cells(15, PropertyCount + 1).Value = Val(ChildNode1.ChildNodes(6).InnerText)
                                                sprHouseProperty_Sheet1.Cells(16, PropertyCount + 1).Value = Val(ChildNode1.ChildNodes(7).InnerText)
                                                sprHouseProperty_Sheet1.Cells(17, PropertyCount + 1).Value = Val(ChildNode1.ChildNodes(8).InnerText)
                                                sprHouseProperty_Sheet1.Cells(18, PropertyCount + 1).Value = Val(ChildNode1.ChildNodes(9).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' These three section-level totals are siblings of the PropertyDetails
                        ' elements. They fill text boxes, and their positions still count toward
                        ' PropertyCount.
                        Case "RentOfEarlierYrSec25AandAA" : txtRentEarlierYear.Text = ChildNode.InnerText
                        Case "RentArearsSec25BAfter30pcDeduct" : txtArrearsOfRent.Text = ChildNode.InnerText
                        Case "TotalIncomeChargeableUnHP" : txtHousePropIncome.Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If
        ' The change handler is called with a new SpreadView over sprHouseProperty, row 0 and
        ' column 1, so its response to a change runs once after the import. This also runs when
        ' the section exists but has no children. It does not run when the section is absent,
        ' because the routine exits early in that case.
        sprHouseProperty_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))

    End Sub
    ''' <summary>
    ''' Fills the verification text boxes and the form date from the Verification-style section.
    ''' Only Declaration, Place and Date children are read, and other children are ignored.
    ''' </summary>
    Private Sub ImportVerification(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        On Error Resume Next

        Dim XmlNodeVerification As XmlNode
        XmlNodeVerification = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        If XmlNodeVerification Is Nothing Then Exit Sub
        If XmlNodeVerification.HasChildNodes() Then
            Dim ChildNode As XmlNode
            For VerifyCount As Integer = 0 To XmlNodeVerification.ChildNodes.Count - 1
                ChildNode = XmlNodeVerification.ChildNodes(VerifyCount)
                If Not ChildNode Is Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "Declaration"
                            ' The declaration children are read by position, in the order full
                            ' name, father's name, PAN, then designation. A missing child skips
                            ' only its own field.
                            txtFullName.Text = ChildNode.ChildNodes(0).InnerText
                            txtFatherName.Text = ChildNode.ChildNodes(1).InnerText
                            txtVerificationPAN.Text = ChildNode.ChildNodes(2).InnerText
                            txtDesignation.Text = ChildNode.ChildNodes(3).InnerText
                        Case "Place"
                            txtFormPlace.Text = ChildNode.InnerText
                        Case "Date"
                            ' The date is set only when IsDate accepts the text. CDate parses it
                            ' with the current culture and ToString rewrites it as day/month/year.
                            ' The "/" in that format is replaced by the current culture's date
                            ' separator.
                            If IsDate(ChildNode.InnerText) Then mskFormDate.Text = CDate(ChildNode.InnerText).ToString("dd/MM/yyyy")
                    End Select
                End If
            Next
        End If
    End Sub
#End Region

#Region "Import PartA_QD"

    ''' <summary>
    ''' Fills three quantity grids from the section. TradingConcern entries go to sprGoodsTraded.
    ''' ManfactrConcern entries go to sprRawmaterial from RawMaterial and to sprFinishedProduct from
    ''' FinishrByProd. Each QuantitDet element with children becomes one grid row.
    ''' </summary>
    Private Sub ImportPARTA_QD(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        On Error Resume Next

        Dim XmlNodePartA_QD As XmlNode
        XmlNodePartA_QD = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim RowCount As Integer = 0

        If XmlNodePartA_QD Is Nothing Then Exit Sub

        ' RowCountSH starts at 0 once per call, so several TradingConcern elements append rows one
        ' after another. The two manufacturing counters are set back to 0 at each ManfactrConcern
        ' element, so each such element writes from row 0 again.
        Dim RowCountSH, RowCountCIA, RowCountITRDeta As Integer
        RowCountSH = 0

        If XmlNodePartA_QD.HasChildNodes() Then
            Dim ChildNode As XmlNode
            Dim ChildNode1 As XmlNode
            For I As Integer = 0 To XmlNodePartA_QD.ChildNodes.Count - 1
                ChildNode = XmlNodePartA_QD.ChildNodes(I)
                If Not ChildNode Is Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "TradingConcern"
                            If ChildNode.HasChildNodes Then
                                For J As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Select Case ChildNode.ChildNodes(J).Name.Replace(strVar, "")
                                        Case "QuantitDet"
                                            If ChildNode.ChildNodes(J).HasChildNodes Then
                                                ' The grid grows by one row when the write index
                                                ' reaches its last row, which keeps one spare row
                                                ' after the data. For example, with RowCount 5 and
                                                ' RowCountSH 4, the test 4 >= 4 raises RowCount to
                                                ' 6, row 4 is written and row 5 stays empty.
                                                If RowCountSH >= sprGoodsTraded_Sheet1.RowCount - 1 Then sprGoodsTraded_Sheet1.RowCount += 1
                                                For SchCount As Integer = 0 To ChildNode.ChildNodes(J).ChildNodes.Count - 1
                                                    Select Case ChildNode.ChildNodes(J).ChildNodes(SchCount).Name.Replace(strVar, "")
                                                        Case "ItemName" : sprGoodsTraded_Sheet1.Cells(RowCountSH, 0).Text = ChildNode.ChildNodes(J).ChildNodes(SchCount).InnerText
                                                        ' The unit is passed through GetSetCode before it is
                                                        ' displayed, unlike the quantity fields, which are
                                                        ' copied as raw text.
                                                        Case "UnitOfMeasure" : sprGoodsTraded_Sheet1.Cells(RowCountSH, 1).Text = GetSetCode(ChildNode.ChildNodes(J).ChildNodes(SchCount).InnerText)
                                                        Case "OpeningStock" : sprGoodsTraded_Sheet1.Cells(RowCountSH, 2).Text = ChildNode.ChildNodes(J).ChildNodes(SchCount).InnerText
                                                        Case "PurchaseQty" : sprGoodsTraded_Sheet1.Cells(RowCountSH, 3).Text = ChildNode.ChildNodes(J).ChildNodes(SchCount).InnerText
                                                        Case "SaleQty" : sprGoodsTraded_Sheet1.Cells(RowCountSH, 4).Text = ChildNode.ChildNodes(J).ChildNodes(SchCount).InnerText
                                                        Case "ClgStock" : sprGoodsTraded_Sheet1.Cells(RowCountSH, 5).Text = ChildNode.ChildNodes(J).ChildNodes(SchCount).InnerText
                                                        Case "AnyShortExces" : sprGoodsTraded_Sheet1.Cells(RowCountSH, 6).Text = ChildNode.ChildNodes(J).ChildNodes(SchCount).InnerText
                                                    End Select
                                                Next
                                                ' The row advances once per non-empty QuantitDet,
                                                ' whichever fields were present. Fields missing from
                                                ' the XML leave their cells in that row unchanged.
                                                RowCountSH += 1
                                            End If
                                    End Select
                                Next
                            End If
                        Case "ManfactrConcern"
                            ' The manufacturing counters are reset here, per ManfactrConcern
                            ' element, not once per call as with the trading counter.
                            RowCountCIA = 0
                            RowCountITRDeta = 0
                            If ChildNode.HasChildNodes Then
                                For J As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Select Case ChildNode.ChildNodes(J).Name.Replace(strVar, "")
                                        ' Within RawMaterial, only QuantitDet children produce
                                        ' rows. Other children are passed over by the inner Select
                                        ' Case.
                                        Case "RawMaterial"
                                            If ChildNode.ChildNodes(J).HasChildNodes Then
                                                For ChildNode1Count As Integer = 0 To ChildNode.ChildNodes(J).ChildNodes.Count - 1
                                                    ChildNode1 = ChildNode.ChildNodes(J).ChildNodes(ChildNode1Count)
                                                    Select Case ChildNode1.Name.Replace(strVar, "")
                                                        Case "QuantitDet"
                                                            If ChildNode1.HasChildNodes Then
                                                                ' The raw material grid uses the same growth rule as
                                                                ' the trading grid, and it is checked before the row
                                                                ' is written.
                                                                If RowCountCIA >= sprRawmaterial_Sheet1.RowCount - 1 Then sprRawmaterial_Sheet1.RowCount += 1
                                                                For SchCount As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                                    Select Case ChildNode1.ChildNodes(SchCount).Name.Replace(strVar, "")
                                                                        Case "ItemName" : sprRawmaterial_Sheet1.Cells(RowCountCIA, 0).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                        Case "UnitOfMeasure" : sprRawmaterial_Sheet1.Cells(RowCountCIA, 1).Text = GetSetCode(ChildNode1.ChildNodes(SchCount).InnerText)
                                                                        Case "OpeningStock" : sprRawmaterial_Sheet1.Cells(RowCountCIA, 2).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                        Case "PurchaseQty" : sprRawmaterial_Sheet1.Cells(RowCountCIA, 3).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                        Case "PrevYrConsum" : sprRawmaterial_Sheet1.Cells(RowCountCIA, 4).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                        Case "SaleQty" : sprRawmaterial_Sheet1.Cells(RowCountCIA, 5).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                        Case "ClgStock" : sprRawmaterial_Sheet1.Cells(RowCountCIA, 6).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                        Case "yldFinisProd" : sprRawmaterial_Sheet1.Cells(RowCountCIA, 7).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                        ' The yield percentage is stored as a fraction, so
                                                                        ' "80" becomes 0.8. Text that is not a number makes
                                                                        ' CDbl throw, and column 8 is left unchanged.
                                                                        Case "PercentYld" : sprRawmaterial_Sheet1.Cells(RowCountCIA, 8).Text = CDbl(ChildNode1.ChildNodes(SchCount).InnerText) / 100
                                                                        Case "AnyShortExces" : sprRawmaterial_Sheet1.Cells(RowCountCIA, 9).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                    End Select
                                                                Next
                                                                ' The raw material row index advances once per
                                                                ' non-empty QuantitDet. An empty QuantitDet uses no
                                                                ' row.
                                                                RowCountCIA += 1
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                        ' FinishrByProd follows the same pattern as RawMaterial
                                        ' but fills eight columns. PrevyrManfact takes column 4,
                                        ' and there is no yield column.
                                        Case "FinishrByProd"
                                            If ChildNode.ChildNodes(J).HasChildNodes Then
                                                For ChildNode1Count As Integer = 0 To ChildNode.ChildNodes(J).ChildNodes.Count - 1
                                                    ChildNode1 = ChildNode.ChildNodes(J).ChildNodes(ChildNode1Count)
                                                    Select Case ChildNode1.Name.Replace(strVar, "")
                                                        Case "QuantitDet"
                                                            If ChildNode1.HasChildNodes Then
                                                                ' The finished product grid gets a row appended when
                                                                ' the write index reaches its last row, so one spare
                                                                ' row always follows the written data.
                                                                If RowCountITRDeta >= sprFinishedProduct_Sheet1.RowCount - 1 Then sprFinishedProduct_Sheet1.RowCount += 1
                                                                For SchCount As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                                    Select Case ChildNode1.ChildNodes(SchCount).Name.Replace(strVar, "")
                                                                        Case "ItemName" : sprFinishedProduct_Sheet1.Cells(RowCountITRDeta, 0).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                        Case "UnitOfMeasure" : sprFinishedProduct_Sheet1.Cells(RowCountITRDeta, 1).Text = GetSetCode(ChildNode1.ChildNodes(SchCount).InnerText)
                                                                        Case "OpeningStock" : sprFinishedProduct_Sheet1.Cells(RowCountITRDeta, 2).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                        Case "PurchaseQty" : sprFinishedProduct_Sheet1.Cells(RowCountITRDeta, 3).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                        Case "PrevyrManfact" : sprFinishedProduct_Sheet1.Cells(RowCountITRDeta, 4).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                        Case "SaleQty" : sprFinishedProduct_Sheet1.Cells(RowCountITRDeta, 5).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                        Case "ClgStock" : sprFinishedProduct_Sheet1.Cells(RowCountITRDeta, 6).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                        Case "AnyShortExces" : sprFinishedProduct_Sheet1.Cells(RowCountITRDeta, 7).Text = ChildNode1.ChildNodes(SchCount).InnerText
                                                                    End Select
                                                                Next
                                                                ' The finished product row index advances only for
                                                                ' QuantitDet elements that have children.
                                                                RowCountITRDeta += 1
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                    End Select
                End If
            Next
        End If

    End Sub
#End Region

End Class
