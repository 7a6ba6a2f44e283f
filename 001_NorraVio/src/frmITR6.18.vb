' Imports a parsed XML return into the form. One routine walks a schedule element and puts each
' PropertyDetails child into its own column of sprHouseProperty_Sheet1, adding co-owner and tenant
' rows to two other sheets. A second routine copies the declaration, place and date into text
' fields. Both find their root with an XPath built from a prefix plus a root name, and match child
' names with that prefix removed. The caller must pass a namespace manager that resolves the
' prefix. Both run under On Error Resume Next, so a missing or unconvertible element skips only
' the statement that failed.
Imports System.Xml
Imports FarPoint.Win.Spread

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the root's children once. PropertyDetails children fill a spreadsheet column chosen by
    ''' their position, and two totals go to text boxes. The change handler runs once at the end.
    ''' </summary>
    Private Sub ImportScheduleHP(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Under Resume Next, a missing element or bad number does not stop the method; the failing
        ' statement is skipped. For example, an absent ChildNodes(4) is returned as Nothing, so
        ' reading InnerText throws, and that cell keeps its old content.
        On Error Resume Next
        Dim ChilditemX As XmlNode
        ' The leading "//" matches the first element with this prefixed name anywhere in the
        ' document. If the prefix is "p:" and the root name is "R", the path is "//p:R".
        Dim schemeDetailX As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' These row counters are declared outside the loop. Co-owner and tenant rows from every
        ' property therefore follow one another on their sheets instead of restarting at row 0 for
        ' each property.
        Dim HPIndex As Integer = 0
        Dim TenantIndex As Integer = 0
        Dim HPSNo As Integer
        If schemeDetailX Is Nothing Then
            Exit Sub
        End If
        If schemeDetailX.HasChildNodes Then

            For LoopCount As Integer = 0 To schemeDetailX.ChildNodes.Count - 1
                ChilditemX = schemeDetailX.ChildNodes(LoopCount)
                If Not ChilditemX Is Nothing Then
                    ' Replace removes every occurrence of the prefix, so children match by their
                    ' bare names.
                    Select Case (ChilditemX.Name.Replace(strVar, ""))
                        Case "PropertyDetails"
                            ' The column comes from the child's position among all of the root's
                            ' children, not a count of PropertyDetails. With ColumnCount 3, the
                            ' child at position 2 targets column 3, so HPAdvanceNext is called
                            ' before any writing.
                            If LoopCount >= sprHouseProperty_Sheet1.ColumnCount - 1 Then HPAdvanceNext()

                            If ChilditemX.HasChildNodes Then
                                Dim HPItemChild As XmlNode
                                ' Reset for each property, so a CoOwners or TenantDetails that
                                ' comes before HPSNo is tagged 0.
                                HPSNo = 0
                                For InnerCount As Integer = 0 To ChilditemX.ChildNodes.Count - 1
                                    HPItemChild = ChilditemX.ChildNodes(InnerCount)
                                    If Not HPItemChild Is Nothing Then
                                        Select Case (HPItemChild.Name.Replace(strVar, ""))
                                            Case "HPSNo"
                                                HPSNo = HPItemChild.ChildNodes(0).InnerText
                                            Case "AddressDetail"
                                                ' Rows 0–3 take the first four address children in
                                                ' order. Child 2 passes through DecodeState before
                                                ' it is shown.
                                                sprHouseProperty_Sheet1.Cells(0, LoopCount + 1).Text = HPItemChild.ChildNodes(0).InnerText
                                                sprHouseProperty_Sheet1.Cells(1, LoopCount + 1).Text = HPItemChild.ChildNodes(1).InnerText
                                                sprHouseProperty_Sheet1.Cells(2, LoopCount + 1).Text = DecodeState(HPItemChild.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(3, LoopCount + 1).Text = HPItemChild.ChildNodes(3).InnerText

                                            ' The order differs here. Child 3 goes to row 19 and
                                            ' child 4 to row 3, while child 5 goes to row 20.
                                            Case "AddressDetailWithZipCode"
                                                sprHouseProperty_Sheet1.Cells(0, LoopCount + 1).Text = HPItemChild.ChildNodes(0).InnerText
                                                sprHouseProperty_Sheet1.Cells(1, LoopCount + 1).Text = HPItemChild.ChildNodes(1).InnerText
                                                sprHouseProperty_Sheet1.Cells(2, LoopCount + 1).Text = DecodeState(HPItemChild.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(3, LoopCount + 1).Text = HPItemChild.ChildNodes(4).InnerText
                                                sprHouseProperty_Sheet1.Cells(19, LoopCount + 1).Value = HPItemChild.ChildNodes(3).InnerText
                                                sprHouseProperty_Sheet1.Cells(20, LoopCount + 1).Value = HPItemChild.ChildNodes(5).InnerText
                                            Case "PropCoOwnedFlg"
                                                ' The comparison is exact and case-sensitive. Any
                                                ' text other than "YES", including "yes", stores
                                                ' False.
                                                If HPItemChild.InnerText = "YES" Then
                                                    sprHouseProperty_Sheet1.Cells(4, LoopCount + 1).Value = True
                                                Else
                                                    sprHouseProperty_Sheet1.Cells(4, LoopCount + 1).Value = False
                                                End If
                                            Case "AssessePercentShareProp"
                                                ' The text is divided as a number, so "50" is stored
                                                ' as 0.5.
                                                sprHouseProperty_Sheet1.Cells(5, LoopCount + 1).Value = HPItemChild.ChildNodes(0).InnerText / 100
                                            Case "CoOwners"
                                                ' Each CoOwners element adds one row tagged with the
                                                ' current HPSNo. Children 1–3 fill columns 1–3, and
                                                ' the share is scaled like the owner's, so "25"
                                                ' becomes 0.25.
                                                sprITR2CoOwnerProp_Sheet1.Cells(HPIndex, 0).Text = HPSNo
                                                sprITR2CoOwnerProp_Sheet1.Cells(HPIndex, 1).Text = HPItemChild.ChildNodes(1).InnerText
                                                sprITR2CoOwnerProp_Sheet1.Cells(HPIndex, 2).Text = HPItemChild.ChildNodes(2).InnerText
                                                sprITR2CoOwnerProp_Sheet1.Cells(HPIndex, 3).Text = HPItemChild.ChildNodes(3).InnerText / 100
                                                HPIndex = HPIndex + 1
                                            Case "ifLetOut"
                                                ' Only Y, N and D are mapped. Any other value leaves
                                                ' row 6 unchanged.
                                                If HPItemChild.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, LoopCount + 1).Text = "Let out"
                                                Else
                                                    If HPItemChild.InnerText = "N" Then
                                                        sprHouseProperty_Sheet1.Cells(6, LoopCount + 1).Text = "Self-Occupied"
                                                    Else
                                                        If HPItemChild.InnerText = "D" Then
                                                            sprHouseProperty_Sheet1.Cells(6, LoopCount + 1).Text = "Deemed let out"
                                                        End If
                                                    End If
                                                End If
                                            Case "TenantDetails"
                                                ' Each TenantDetails element adds one row to
                                                ' sprTenantDetails_Sheet1, keyed by HPSNo, using
                                                ' children 1 and 2.
                                                sprTenantDetails_Sheet1.Cells(TenantIndex, 0).Text = HPSNo
                                                sprTenantDetails_Sheet1.Cells(TenantIndex, 1).Text = IIf(HPItemChild.ChildNodes(1) Is Nothing, "", HPItemChild.ChildNodes(1).InnerText)
                                                sprTenantDetails_Sheet1.Cells(TenantIndex, 2).Text = IIf(HPItemChild.ChildNodes(2) Is Nothing, "", HPItemChild.ChildNodes(2).InnerText)
                                                TenantIndex = TenantIndex + 1
                                            Case "NameofTenant"
                                                sprHouseProperty_Sheet1.Cells(7, LoopCount + 1).Text = HPItemChild.InnerText
                                            Case "PANofTenant"
                                                sprHouseProperty_Sheet1.Cells(8, LoopCount + 1).Text = HPItemChild.InnerText
                                            Case "Rentdetails"

                                                ' Val reads the leading numeric part of the text, so
                                                ' "1200abc" gives 1200 and text with no digits gives
                                                ' 0. The ten children fill rows 9–18 in order.
                                                sprHouseProperty_Sheet1.Cells(9, LoopCount + 1).Value = Val(HPItemChild.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(10, LoopCount + 1).Value = Val(HPItemChild.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(11, LoopCount + 1).Value = Val(HPItemChild.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(12, LoopCount + 1).Value = Val(HPItemChild.ChildNodes(3).InnerText)
                                                sprHouseProperty_Sheet1.Cells(13, LoopCount + 1).Value = Val(HPItemChild.ChildNodes(4).InnerText)
                                                sprHouseProperty_Sheet1.Cells(14, LoopCount + 1).Value = Val(HPItemChild.ChildNodes(5).InnerText)
                                                sprHouseProperty_Sheet1.Cells(15, LoopCount + 1).Value = Val(HPItemChild.ChildNodes(6).InnerText)
                                                sprHouseProperty_Sheet1.Cells(16, LoopCount + 1).Value = Val(HPItemChild.ChildNodes(7).InnerText)
                                                sprHouseProperty_Sheet1.Cells(17, LoopCount + 1).Value = Val(HPItemChild.ChildNodes(8).InnerText)
                                                sprHouseProperty_Sheet1.Cells(18, LoopCount + 1).Value = Val(HPItemChild.ChildNodes(9).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' These two totals are copied as text, without conversion.
                        Case "RentOfEarlierYrSec25AandAA"
                            txtRentEarlierYear.Text = ChilditemX.InnerText
                        Case "TotalIncomeChargeableUnHP"
                            txtHousePropIncome.Text = ChilditemX.InnerText
                        Case Else
                    End Select
                End If
            Next
        End If
        ' A synthetic change for row 0, column 1 is raised after the loop. It fires whenever the
        ' root exists, even if no PropertyDetails was read, but not when the method exits early.
        sprHouseProperty_Change(New Object, New ChangeEventArgs(New SpreadView(sprHouseProperty), 0, 1))
    End Sub

    ''' <summary>
    ''' Copies the signer fields, place and date from the root's children. It uses the same prefix
    ''' and XPath rules as the schedule import.
    ''' </summary>
    Private Sub ImportVerification(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim ChilditemX As XmlNode
        Dim schemeDetailX As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If schemeDetailX Is Nothing Then
            Exit Sub
        End If
        If schemeDetailX.HasChildNodes Then
            For LoopCount As Integer = 0 To schemeDetailX.ChildNodes.Count - 1
                ChilditemX = schemeDetailX.ChildNodes(LoopCount)
                If Not ChilditemX Is Nothing Then
                    Select Case (ChilditemX.Name.Replace(strVar, ""))
                        Case "Declaration"
                            ' Mapping is by position only. The first four children of Declaration
                            ' fill the name, father's name, PAN and designation boxes in that
                            ' order.
                            txtFullName.Text = ChilditemX.ChildNodes(0).InnerText
                            txtFatherName.Text = ChilditemX.ChildNodes(1).InnerText
                            txtVerificationPAN.Text = ChilditemX.ChildNodes(2).InnerText
                            txtDesignation.Text = ChilditemX.ChildNodes(3).InnerText
                        Case "Place"
                            txtFormPlace.Text = ChilditemX.InnerText
                        Case "Date"
                            ' IsDate guards CDate, so text that cannot be parsed leaves the box
                            ' unchanged. Both calls parse using the current culture. A parsed
                            ' value is then written as two-digit day, two-digit month and
                            ' four-digit year, separated by slashes.
                            If IsDate(ChilditemX.InnerText) Then mskFormDate.Text = CDate(ChilditemX.InnerText).ToString("dd/MM/yyyy")
                        Case Else
                    End Select
                End If
            Next

        End If
    End Sub


End Class
