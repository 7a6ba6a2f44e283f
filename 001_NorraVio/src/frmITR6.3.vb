' These routines copy values from a loaded XML return into the form's controls. Each one finds a
' single schedule element by an XPath search. It then walks that element's direct children and
' strips the strVar prefix from each child's name. Names that match are routed to text boxes or to
' rows of a spreadsheet sheet, and names that don't match are ignored. GST and FD values go into
' text boxes. Foreign income (FSI) and tax relief (TR) entries fill grid rows, adding rows when an
' entry lands past the current row count. The caller supplies the same prefix and namespace
' manager to every routine, so element names resolve the same way throughout.
Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Xml


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "IMPORT"

    'Purpose : Import Schedule GST data from xml 
    Private Sub ImportScheduleGST(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' The "//" axis searches the whole document and only the first match is used. strVar is
        ' put in front of the element name, so if strVar were "ns:" the query would be
        ' "//ns:ScheduleGST", with the prefix resolved through nsmgr.
        Dim xnodeScheduleGST As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleGST", nsmgr)
        Dim xnodeChild As XmlNode
        Dim iCtr As Int32 = 0

        ' If the schedule is absent, the routine returns and every GST text box keeps whatever it
        ' held before.
        If xnodeScheduleGST Is Nothing Then
            Exit Sub
        End If

        If xnodeScheduleGST.HasChildNodes Then
            For i As Int32 = 0 To xnodeScheduleGST.ChildNodes.Count - 1
                xnodeChild = xnodeScheduleGST.ChildNodes.Item(i)
                If Not xnodeChild Is Nothing Then

                    ' XmlNode.Name includes any prefix, so removing strVar leaves the bare element
                    ' name. Replace removes every occurrence of strVar, not just a leading one.
                    Select Case xnodeChild.Name.Replace(strVar, "")
                        Case "TotAmtExpenditure"
                            ' Val reads only the leading numeric part of the text. For example,
                            ' "2500" gives 2500, "1,500" gives 1 because the comma stops parsing,
                            ' and an empty element gives 0. The box therefore shows "0" rather
                            ' than staying blank.
                            txtTotAmtExpenditure.Text = Val(xnodeChild.InnerText)
                        Case "RelGoodsServExemptFrmGST"
                            txtRelGoodsServExemptFrmGST.Text = Val(xnodeChild.InnerText)
                        Case "EntitiesFallUndCompScheme"
                            txtEntitiesFallUndCompScheme.Text = Val(xnodeChild.InnerText)
                        Case "OthRegisteredEntities"
                            txtOthRegisteredEntities.Text = Val(xnodeChild.InnerText)
                        Case "TotPaymntRegEntities"
                            txtTotPaymntRegEntities.Text = Val(xnodeChild.InnerText)
                        Case "PaymntMadeNotRegUndGST"
                            txtPaymntMadeNotRegUndGST.Text = Val(xnodeChild.InnerText)
                    End Select
                End If
                iCtr = iCtr + 1
            Next
        End If
    End Sub

    'Purpose : Import Schedule FD data from xml 
    Private Sub ImportScheduleFD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' This uses the same lookup as the GST import. A missing ScheduleFD element leaves the
        ' four payment and receipt boxes untouched.
        Dim xnodeScheduleFD As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleFD", nsmgr)
        Dim xnodeChild As XmlNode
        Dim iCtr As Int32 = 0

        If xnodeScheduleFD Is Nothing Then
            Exit Sub
        End If

        If xnodeScheduleFD.HasChildNodes Then
            For i As Int32 = 0 To xnodeScheduleFD.ChildNodes.Count - 1
                xnodeChild = xnodeScheduleFD.ChildNodes.Item(i)
                If Not xnodeChild Is Nothing Then

                    ' Only the four capital and revenue account heads are recognised. Each is
                    ' converted with Val, so non-numeric content becomes 0.
                    Select Case xnodeChild.Name.Replace(strVar, "")
                        Case "PaymntMadeOnCapitalAcc"
                            txtCapitalPayments.Text = Val(xnodeChild.InnerText)
                        Case "PaymntMadeOnRevenueAcc"
                            txtRevenuePayments.Text = Val(xnodeChild.InnerText)
                        Case "ReceiptsOnCapitalAcc"
                            txtCapitalReceipts.Text = Val(xnodeChild.InnerText)
                        Case "ReceiptsOnRevenueAcc"
                            txtRevenueReceipts.Text = Val(xnodeChild.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub

    'Purpose: Import Schedule FSI details for AY 2014
    Private Sub ImportItrScheduleFsiAy2014(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error moves on to the next statement instead of aborting the import. An
        ' example is reading InnerText from a ChildNodes entry that does not exist. A failed
        ' statement simply leaves its cell as it was.
        On Error Resume Next
        Dim xnodeITRScheduleFSIAY2014 As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ItrScheduleFsiAy2014", nsmgr)
        Dim xnodeChild As XmlNode
        Dim xnodeChildOne As XmlNode
        Dim iCtr As Int32 = 0
        Dim strCountryName As String
        Dim strCountryCode As String
        Dim strTaxPayerIdentificationNo As String

        If xnodeITRScheduleFSIAY2014 Is Nothing Then
            Exit Sub
        End If

        If xnodeITRScheduleFSIAY2014.HasChildNodes Then

            ' With more than three children the sheet is sized to the child count; with three or
            ' fewer, the existing row count is kept. For example, 5 children give 5 rows. The
            ' count includes every child, not only ScheduleFsiAy2014 entries.
            If xnodeITRScheduleFSIAY2014.ChildNodes.Count > 3 Then

                sprITR2SchdFSI_Sheet1.RowCount = xnodeITRScheduleFSIAY2014.ChildNodes.Count
            End If

            For i As Int32 = 0 To xnodeITRScheduleFSIAY2014.ChildNodes.Count - 1

                xnodeChild = xnodeITRScheduleFSIAY2014.ChildNodes.Item(i)
                If Not xnodeChild Is Nothing Then

                    ' Only ScheduleFsiAy2014 children are processed. Each one holds one country's
                    ' identity, its income heads and a closing TotalCountryWise element.
                    Select Case xnodeChild.Name.Replace(strVar, "")
                        Case "ScheduleFsiAy2014"
                            If xnodeChild.HasChildNodes Then
                                For j As Int32 = 0 To xnodeChild.ChildNodes.Count - 1

                                    xnodeChildOne = xnodeChild.ChildNodes.Item(j)

                                    If Not xnodeChildOne Is Nothing Then

                                        Select Case xnodeChildOne.Name.Replace(strVar, "")

                                            ' Columns 0–2 hold the country identity. The values
                                            ' are also saved so the business, capital gain and
                                            ' other-source branches can write them again into the
                                            ' row they fill.
                                            Case "CountryName"
                                                sprITR2SchdFSI_Sheet1.Cells(iCtr, 0).Text = xnodeChildOne.InnerText
                                                strCountryName = xnodeChildOne.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdFSI_Sheet1.Cells(iCtr, 1).Text = xnodeChildOne.InnerText
                                                strCountryCode = xnodeChildOne.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdFSI_Sheet1.Cells(iCtr, 2).Text = xnodeChildOne.InnerText
                                                strTaxPayerIdentificationNo = xnodeChildOne.InnerText
                                            ' A head is written only if at least one of its first
                                            ' four child values is positive. Those four values go
                                            ' to columns 4–7 and the optional fifth child's text
                                            ' goes to column 8. All heads target row iCtr, which
                                            ' advances only at TotalCountryWise.
                                            Case "IncFromHP"

                                                If Val(xnodeChildOne.ChildNodes(0).InnerText) > 0 Or Val(xnodeChildOne.ChildNodes(1).InnerText) > 0 Or Val(xnodeChildOne.ChildNodes(2).InnerText) > 0 Or Val(xnodeChildOne.ChildNodes(3).InnerText) > 0 Then
                                                    ' This adds a row when iCtr has reached the row
                                                    ' count. For example, with RowCount 3 and iCtr 3 the
                                                    ' count becomes 4, so Cells(3, …) exists. Only this
                                                    ' head and TotalCountryWise grow the sheet.
                                                    If Not iCtr < sprITR2SchdFSI_Sheet1.RowCount Then
                                                        sprITR2SchdFSI_Sheet1.RowCount += 1
                                                    End If
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 3).Text = "House Property"
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 4).Text = Val(xnodeChildOne.ChildNodes(0).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 5).Text = Val(xnodeChildOne.ChildNodes(1).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 6).Text = Val(xnodeChildOne.ChildNodes(2).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 7).Text = Val(xnodeChildOne.ChildNodes(3).InnerText)
                                                    ' XmlNodeList returns Nothing for an index past its
                                                    ' count. A head with only four children therefore
                                                    ' gets column 8 cleared instead of raising an error.
                                                    If Not xnodeChildOne.ChildNodes(4) Is Nothing Then
                                                        sprITR2SchdFSI_Sheet1.Cells(iCtr, 8).Text = xnodeChildOne.ChildNodes(4).InnerText
                                                    Else
                                                        sprITR2SchdFSI_Sheet1.Cells(iCtr, 8).Text = ""
                                                    End If

                                                End If
                                            ' Business income rewrites columns 0–2 from the saved
                                            ' strings, so the row carries the country identity
                                            ' whichever heads are present.
                                            Case "IncFromBusiness"

                                                If Val(xnodeChildOne.ChildNodes(0).InnerText) > 0 Or Val(xnodeChildOne.ChildNodes(1).InnerText) > 0 Or Val(xnodeChildOne.ChildNodes(2).InnerText) > 0 Or Val(xnodeChildOne.ChildNodes(3).InnerText) > 0 Then
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 0).Text = strCountryName
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 1).Text = strCountryCode
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 2).Text = strTaxPayerIdentificationNo
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 3).Text = "Business or Profession"
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 4).Text = Val(xnodeChildOne.ChildNodes(0).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 5).Text = Val(xnodeChildOne.ChildNodes(1).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 6).Text = Val(xnodeChildOne.ChildNodes(2).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 7).Text = Val(xnodeChildOne.ChildNodes(3).InnerText)
                                                    If Not xnodeChildOne.ChildNodes(4) Is Nothing Then
                                                        sprITR2SchdFSI_Sheet1.Cells(iCtr, 8).Text = xnodeChildOne.ChildNodes(4).InnerText
                                                    Else
                                                        sprITR2SchdFSI_Sheet1.Cells(iCtr, 8).Text = ""
                                                    End If

                                                End If
                                            ' Capital gain follows the same positive-value test
                                            ' and column layout as the other heads, labelled
                                            ' "Capital Gain" in column 3.
                                            Case "IncCapGain"

                                                If Val(xnodeChildOne.ChildNodes(0).InnerText) > 0 Or Val(xnodeChildOne.ChildNodes(1).InnerText) > 0 Or Val(xnodeChildOne.ChildNodes(2).InnerText) > 0 Or Val(xnodeChildOne.ChildNodes(3).InnerText) > 0 Then
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 0).Text = strCountryName
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 1).Text = strCountryCode
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 2).Text = strTaxPayerIdentificationNo
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 3).Text = "Capital Gain"
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 4).Text = Val(xnodeChildOne.ChildNodes(0).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 5).Text = Val(xnodeChildOne.ChildNodes(1).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 6).Text = Val(xnodeChildOne.ChildNodes(2).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 7).Text = Val(xnodeChildOne.ChildNodes(3).InnerText)
                                                    If Not xnodeChildOne.ChildNodes(4) Is Nothing Then
                                                        sprITR2SchdFSI_Sheet1.Cells(iCtr, 8).Text = xnodeChildOne.ChildNodes(4).InnerText
                                                    Else
                                                        sprITR2SchdFSI_Sheet1.Cells(iCtr, 8).Text = ""
                                                    End If

                                                End If
                                            ' Other-source income uses the same layout, labelled
                                            ' "Other Sources".
                                            Case "IncOthSrc"

                                                If Val(xnodeChildOne.ChildNodes(0).InnerText) > 0 Or Val(xnodeChildOne.ChildNodes(1).InnerText) > 0 Or Val(xnodeChildOne.ChildNodes(2).InnerText) > 0 Or Val(xnodeChildOne.ChildNodes(3).InnerText) > 0 Then
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 0).Text = strCountryName
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 1).Text = strCountryCode
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 2).Text = strTaxPayerIdentificationNo
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 3).Text = "Other Sources"
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 4).Text = Val(xnodeChildOne.ChildNodes(0).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 5).Text = Val(xnodeChildOne.ChildNodes(1).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 6).Text = Val(xnodeChildOne.ChildNodes(2).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(iCtr, 7).Text = Val(xnodeChildOne.ChildNodes(3).InnerText)
                                                    If Not xnodeChildOne.ChildNodes(4) Is Nothing Then
                                                        sprITR2SchdFSI_Sheet1.Cells(iCtr, 8).Text = xnodeChildOne.ChildNodes(4).InnerText
                                                    Else
                                                        sprITR2SchdFSI_Sheet1.Cells(iCtr, 8).Text = ""
                                                    End If

                                                End If
                                            ' TotalCountryWise closes a country's block by moving
                                            ' to the next row and adding one if needed. A block
                                            ' without this element shares its row with the next
                                            ' country.
                                            Case "TotalCountryWise"
                                                iCtr = iCtr + 1
                                                If Not iCtr < sprITR2SchdFSI_Sheet1.RowCount Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                        End Select
                                    End If
                                Next

                            End If


                    End Select
                End If
            Next
        End If
    End Sub

    'Purpose : Import Schedule TR 
    Private Sub ImportScheduleTR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Errors are skipped statement by statement, so one malformed entry does not stop the rest
        ' of the schedule loading.
        On Error Resume Next

        ' If ScheduleTR1 is missing, the TR grid and the summary boxes are left unchanged and the
        ' change handler below is not called.
        Dim xnodeScheduleTR1 As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTR1", nsmgr)
        Dim xnodeChildTR As XmlNode
        Dim iRowCtr As Int32 = 0

        If xnodeScheduleTR1 Is Nothing Then
            Exit Sub
        End If

        If xnodeScheduleTR1.HasChildNodes Then
            For i As Integer = 0 To xnodeScheduleTR1.ChildNodes.Count - 1

                xnodeChildTR = xnodeScheduleTR1.ChildNodes.Item(i)

                If Not xnodeChildTR Is Nothing Then

                    Select Case xnodeChildTR.Name.Replace(strVar, "")

                        ' Each ScheduleTR entry that has children becomes one row. A row is added
                        ' first when iRowCtr has reached the row count, so the cell writes below
                        ' always have a row.
                        Case "ScheduleTR"
                            If xnodeChildTR.HasChildNodes Then
                                If Not iRowCtr < sprITR2SchdTR_Sheet1.RowCount Then
                                    sprITR2SchdTR_Sheet1.RowCount += 1
                                End If

                                For j As Int32 = 0 To xnodeChildTR.ChildNodes.Count - 1
                                    Dim xnodeChildTRDetail As XmlNode = xnodeChildTR.ChildNodes.Item(j)

                                    If Not xnodeChildTRDetail Is Nothing Then
                                        Select Case xnodeChildTRDetail.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchdTR_Sheet1.Cells(iRowCtr, 0).Text = xnodeChildTRDetail.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdTR_Sheet1.Cells(iRowCtr, 1).Text = xnodeChildTRDetail.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdTR_Sheet1.Cells(iRowCtr, 2).Text = xnodeChildTRDetail.InnerText
                                            Case "TaxPaidOutsideIndia"
                                                ' Tax paid and tax relief are stored as numeric
                                                ' Values via Val, while the identity and section
                                                ' columns are stored as text.
                                                sprITR2SchdTR_Sheet1.Cells(iRowCtr, 3).Value = Val(xnodeChildTRDetail.InnerText)
                                            Case "TaxReliefOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(iRowCtr, 4).Value = Val(xnodeChildTRDetail.InnerText)
                                            Case "ReliefClaimedUsSection"
                                                sprITR2SchdTR_Sheet1.Cells(iRowCtr, 5).Text = xnodeChildTRDetail.InnerText
                                        End Select
                                    End If

                                Next
                                ' The row counter advances only for entries with children, so an
                                ' empty ScheduleTR element takes no row.
                                iRowCtr = iRowCtr + 1
                            End If
                        ' The summary totals are copied as raw text without Val, so the boxes show
                        ' exactly what the XML holds, including empty or non-numeric content.
                        Case "TotalIncomeOutIndia"
                            txtTotTaxOnFSI.Text = xnodeChildTR.InnerText
                        Case "TaxReliefOutsideIndiaDTAA"
                            txtTotIncDTAAppl.Text = xnodeChildTR.InnerText
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            txtTotIncDTANotAppl.Text = xnodeChildTR.InnerText
                        Case "TaxPaidOutsideIndFlg"
                            ' The flag is assigned straight to the combo box's Text rather than by
                            ' choosing an item index.
                            cboTR.Text = xnodeChildTR.InnerText
                        Case "AmtTaxRefunded"
                            txtTotalTaxRefund.Text = xnodeChildTR.InnerText
                        Case "AssmtYrTaxRelief"
                            txtTaxReliefAY.Text = xnodeChildTR.InnerText
                    End Select
                End If

            Next
            ' The sheet's change handler is called once, with no event arguments, after every row
            ' and summary field is loaded, so it works on the complete imported data.
            sprITR2SchdTR_Change(sprITR2SchdTR_Sheet1, Nothing)
        End If
    End Sub


#End Region

End Class
