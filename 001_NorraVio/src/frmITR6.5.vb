' Copies values from an already loaded income-tax return XML document into this form's text boxes
' and spreadsheet grids. Both import methods find a section node anywhere in the document by
' prefixed element name, walk its children, and pick fields by their names with the prefix strVar
' removed, so the order of sibling fields matters only where noted. The first method fills
' exempt-income fields and then pass-through income rows. The second fills one TDS grid row per
' child node. Both run under On Error Resume Next, so a node missing where a child index is read
' does not stop the import; that statement is skipped.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Imports System.Data.OleDb
Imports System.Xml.Serialization
Imports ElvaTec

Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Threading.Thread
Imports System.IO.Path
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.PageObjects
Imports OpenQA.Selenium.Support.UI
Imports System.Security.Cryptography

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the ScheduleEI section into the exempt-income boxes and grid, then the SchedulePTI
    ''' section into sprPTI_Sheet1, appending rows at a running index; nsmgr must resolve the prefix
    ''' carried in strVar for both XPath lookups.
    ''' </summary>
    Private Sub ImportScheduleEI_PTI(ByRef XmlDoc As System.Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' Hold the last BusinessName and BusinessPAN seen; they are copied into every PTI row
        ' written afterwards, across entries, until replaced.
        Dim strNatOFBus As String, strPANOfBus As String
        ' Any runtime error, such as indexing a child that is not there, skips only the failing
        ' statement and execution continues, so partially filled rows and fields are possible.
        On Error Resume Next

        Dim i As Integer = 0

        Dim MainNode As System.Xml.XmlNode
        ' The "//" XPath matches the first ScheduleEI element at any depth; when none exists the
        ' EI part is skipped but the PTI part still runs.
        Dim ChildNode As System.Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleEI", nsmgr)

        Dim cnt As Integer
        If Not ChildNode Is Nothing AndAlso ChildNode.HasChildNodes = True Then
            For cnt = 0 To ChildNode.ChildNodes.Count - 1
                MainNode = ChildNode.ChildNodes(cnt)

                If Not MainNode Is Nothing Then
                    ' Stripping strVar lets the Case labels use bare element names, e.g. with
                    ' strVar "p:" the node "p:InterestInc" is matched as "InterestInc".
                    Select Case MainNode.Name.Replace(strVar, "")
                        Case "InterestInc"
                            ' Val parses the leading number of the text and gives 0 for empty
                            ' text, so "250.50" shows as 250.5 and an empty element shows 0.
                            txtInterestExmptIncome.Text = Val(MainNode.InnerText)

                        Case "DividendInc"
                            txtDividendExmptIncome.Text = Val(MainNode.InnerText)

                        Case "LTCGWhereSTTPaid"
                            txtLTCGExmptIncome.Text = Val(MainNode.InnerText)

                        Case "GrossAgriRecpt"
                            txtGrossAgri.Text = Val(MainNode.InnerText)

                        Case "ExpIncAgri"
                            txtExpenditureIncome.Text = Val(MainNode.InnerText)

                        Case "UnabAgriLossPrev8"
                            txtUnabsorbedAgriIncome.Text = Val(MainNode.InnerText)

                        Case "NetAgriIncOrOthrIncRule7"
                            ' Unlike its neighbours this value is copied as raw text, without Val,
                            ' so non-numeric content is kept as is.
                            txtNetAgriIncome.Text = (MainNode.InnerText)

                        Case "OthersInc"
                            If MainNode.HasChildNodes = True Then
                                If MainNode.ChildNodes.Count > 1 Then
                                    ' The grid is resized to the entry count only when there are
                                    ' two or more entries; a single entry goes into row 0 of
                                    ' whatever rows the sheet already has.
                                    sprExempt_Sheet1.RowCount = MainNode.ChildNodes.Count
                                End If

                                For k As Short = 0 To MainNode.ChildNodes.Count - 1
                                    If Not MainNode.ChildNodes(k) Is Nothing Then
                                        ' Each entry is read by position: its first child goes to
                                        ' column 0 and its second to column 1, so entries are
                                        ' expected to have at least two children.
                                        sprExempt_Sheet1.Cells(k, 0).Text = MainNode.ChildNodes(k).ChildNodes(0).InnerText
                                        sprExempt_Sheet1.Cells(k, 1).Text = MainNode.ChildNodes(k).ChildNodes(1).InnerText
                                    End If
                                Next
                            End If

                        Case "Others"
                            txtOtherExemptIncome.Text = Val(MainNode.InnerText)

                        Case "TotalExemptInc"
                            txtISchEITotal.Text = Val(MainNode.InnerText)

                        Case Else

                    End Select
                End If
            Next
        End If


        ' The PTI section is looked up separately; if it is absent the method returns here and the
        ' sprPTI_Change call at the end is not made.
        Dim PTINode As System.Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "SchedulePTI", nsmgr)

        If PTINode Is Nothing Then
            Exit Sub
        End If

        ' j is the next free row in sprPTI_Sheet1, shared by all SchedulePTIDtls entries, so rows
        ' from successive entries follow one another without gaps.
        Dim j As Short
        j = 0
        If PTINode.HasChildNodes = True Then
            For cnt = 0 To PTINode.ChildNodes.Count - 1
                MainNode = PTINode.ChildNodes(cnt)

                If Not MainNode Is Nothing Then
                    Select Case MainNode.Name.Replace(strVar, "")
                        ' Only SchedulePTIDtls children produce rows; any other child of
                        ' SchedulePTI is ignored.
                        Case "SchedulePTIDtls"
                            If MainNode.HasChildNodes = True Then

                                ' At the start of each entry one row is added if j has already
                                ' reached the row count, so the entry always has a row to write
                                ' into.
                                If j >= sprPTI_Sheet1.RowCount Then
                                    sprPTI_Sheet1.RowCount += 1
                                End If

                                For k As Integer = 0 To MainNode.ChildNodes.Count - 1
                                    Dim Child As System.Xml.XmlNode = MainNode.ChildNodes(k)
                                    If Not Child Is Nothing Then
                                        Select Case Child.Name.Replace(strVar, "")
                                            Case "BusinessName"
                                                ' Because the name and PAN are kept in variables,
                                                ' they must appear before the income elements within
                                                ' an entry; otherwise rows take the previous entry's
                                                ' values.
                                                strNatOFBus = Child.InnerText

                                            Case "BusinessPAN"
                                                strPANOfBus = Child.InnerText

                                            Case "IncFromHP"
                                                ' Before each possible row, a row is added when j is
                                                ' at or past the last row, keeping one spare row
                                                ' after j; e.g. RowCount 3 and j 2 gives RowCount 4,
                                                ' the row goes to index 2 and j becomes 3.
                                                If j >= sprPTI_Sheet1.RowCount - 1 Then
                                                    sprPTI_Sheet1.RowCount += 1
                                                End If

                                                ' A row is written and j advanced only for a
                                                ' non-zero first amount; a zero amount leaves j
                                                ' unchanged even if the grid was just grown.
                                                If Val(Child.ChildNodes(0).InnerText) <> 0 Then

                                                    sprPTI_Sheet1.Cells(j, 0).Text = strNatOFBus
                                                    sprPTI_Sheet1.Cells(j, 1).Text = strPANOfBus
                                                    sprPTI_Sheet1.Cells(j, 2).Text = "House Property"
                                                    ' In every PTI row, columns 0 to 2 hold the name,
                                                    ' PAN and income label, and columns 4 and 5 hold the
                                                    ' first and second child texts of the income node.
                                                    sprPTI_Sheet1.Cells(j, 4).Text = Child.ChildNodes(0).InnerText
                                                    sprPTI_Sheet1.Cells(j, 5).Text = Child.ChildNodes(1).InnerText
                                                    j += 1
                                                End If
                                            ' Capital gains hold separate ShortTermCG and
                                            ' LongTermCG nodes, and each becomes its own row under
                                            ' the same non-zero rule.
                                            Case "CapitalGainsPTI"
                                                If MainNode.HasChildNodes = True Then
                                                    For l As Integer = 0 To Child.ChildNodes.Count - 1
                                                        Dim subChild As System.Xml.XmlNode = Child.ChildNodes(l)

                                                        If Not Child Is Nothing Then
                                                            Select Case subChild.Name.Replace(strVar, "")
                                                                Case "ShortTermCG"


                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then
                                                                        sprPTI_Sheet1.RowCount += 1
                                                                    End If

                                                                    If Val(subChild.ChildNodes(0).InnerText) <> 0 Then

                                                                        sprPTI_Sheet1.Cells(j, 0).Text = strNatOFBus
                                                                        sprPTI_Sheet1.Cells(j, 1).Text = strPANOfBus
                                                                        sprPTI_Sheet1.Cells(j, 2).Text = "Short Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(j, 4).Text = subChild.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(j, 5).Text = subChild.ChildNodes(1).InnerText
                                                                        j += 1
                                                                    End If
                                                                Case "LongTermCG"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then
                                                                        sprPTI_Sheet1.RowCount += 1
                                                                    End If

                                                                    If Val(subChild.ChildNodes(0).InnerText) <> 0 Then

                                                                        sprPTI_Sheet1.Cells(j, 0).Text = strNatOFBus
                                                                        sprPTI_Sheet1.Cells(j, 1).Text = strPANOfBus
                                                                        sprPTI_Sheet1.Cells(j, 2).Text = "Long Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(j, 4).Text = subChild.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(j, 5).Text = subChild.ChildNodes(1).InnerText
                                                                        j += 1
                                                                    End If
                                                            End Select
                                                        End If
                                                    Next
                                                End If

                                            ' Income claimed can yield up to three kinds of rows:
                                            ' Sec23FBB is read like the other amounts, while the
                                            ' section B and C details carry their amounts one
                                            ' level deeper.
                                            Case "IncClmdPTI"
                                                If MainNode.HasChildNodes = True Then
                                                    For l As Integer = 0 To Child.ChildNodes.Count - 1
                                                        Dim subChild As System.Xml.XmlNode = Child.ChildNodes(l)

                                                        If Not Child Is Nothing Then
                                                            Select Case subChild.Name.Replace(strVar, "")
                                                                Case "Sec23FBB"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then
                                                                        sprPTI_Sheet1.RowCount += 1
                                                                    End If

                                                                    If Val(subChild.ChildNodes(0).InnerText) <> 0 Then

                                                                        sprPTI_Sheet1.Cells(j, 0).Text = strNatOFBus
                                                                        sprPTI_Sheet1.Cells(j, 1).Text = strPANOfBus
                                                                        sprPTI_Sheet1.Cells(j, 2).Text = "Sec23FBB"
                                                                        sprPTI_Sheet1.Cells(j, 4).Text = subChild.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(j, 5).Text = subChild.ChildNodes(1).InnerText
                                                                        j += 1
                                                                    End If

                                                                Case "SecBIncExmptDtl"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then
                                                                        sprPTI_Sheet1.RowCount += 1
                                                                    End If

                                                                    If subChild.HasChildNodes Then
                                                                        ' For the section B details the amounts sit in the
                                                                        ' second child (index 1), not the first, so the
                                                                        ' non-zero test and columns 4 and 5 read from that
                                                                        ' nested node.
                                                                        Dim subChild1 As System.Xml.XmlNode = subChild.ChildNodes(1)

                                                                        If Val(subChild1.ChildNodes(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(j, 4).Text = subChild1.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(j, 5).Text = subChild1.ChildNodes(1).InnerText

                                                                            sprPTI_Sheet1.Cells(j, 0).Text = strNatOFBus
                                                                            sprPTI_Sheet1.Cells(j, 1).Text = strPANOfBus
                                                                            sprPTI_Sheet1.Cells(j, 2).Text = "SectionBIncomeExmptDetails"
                                                                            ' Only the section B and C rows fill column 3,
                                                                            ' taking the text of the details node's first child.
                                                                            sprPTI_Sheet1.Cells(j, 3).Text = subChild.ChildNodes(0).InnerText
                                                                            j += 1
                                                                        End If
                                                                    End If

                                                                Case "SecCIncExmptDtl"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then
                                                                        sprPTI_Sheet1.RowCount += 1
                                                                    End If

                                                                    If subChild.HasChildNodes Then
                                                                        Dim subChild1 As System.Xml.XmlNode = subChild.ChildNodes(1)

                                                                        ' Same layout as the section B case: the amounts
                                                                        ' come from the second child, and the first child's
                                                                        ' text goes to column 3 under the label below.
                                                                        If Val(subChild1.ChildNodes(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(j, 4).Text = subChild1.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(j, 5).Text = subChild1.ChildNodes(1).InnerText

                                                                            sprPTI_Sheet1.Cells(j, 0).Text = strNatOFBus
                                                                            sprPTI_Sheet1.Cells(j, 1).Text = strPANOfBus
                                                                            sprPTI_Sheet1.Cells(j, 2).Text = "SectionCIncomeExmptDetails"
                                                                            sprPTI_Sheet1.Cells(j, 3).Text = subChild.ChildNodes(0).InnerText
                                                                            j += 1
                                                                        End If
                                                                    End If
                                                            End Select
                                                        End If
                                                    Next
                                                End If

                                            ' Income from other sources is a direct child of the
                                            ' entry, read like house property: first child amount
                                            ' to column 4, second to column 5.
                                            Case "IncOthSrc"
                                                If j >= sprPTI_Sheet1.RowCount - 1 Then
                                                    sprPTI_Sheet1.RowCount += 1
                                                End If

                                                If Val(Child.ChildNodes(0).InnerText) <> 0 Then

                                                    sprPTI_Sheet1.Cells(j, 0).Text = strNatOFBus
                                                    sprPTI_Sheet1.Cells(j, 1).Text = strPANOfBus
                                                    sprPTI_Sheet1.Cells(j, 2).Text = "Other Sources"
                                                    sprPTI_Sheet1.Cells(j, 4).Text = Child.ChildNodes(0).InnerText
                                                    sprPTI_Sheet1.Cells(j, 5).Text = Child.ChildNodes(1).InnerText
                                                    j += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If

        ' Called once after all PTI rows are written, with no sender or event arguments, so its
        ' handler runs over the fully imported grid.
        sprPTI_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Fills sprTDS16A_Sheet1 from the section named strVar &amp; RootNodeName, using each child's
    ''' position under that section as its grid row.
    ''' </summary>
    Private Sub ImportScheduleTDS2(ByRef XmlDoc As System.Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        On Error Resume Next
        Dim i As Integer = 0

        Dim MainNode As System.Xml.XmlNode
        ' Unlike the PTI import, the section name comes from the caller, so the same routine
        ' serves whichever root name the caller passes.
        Dim ChildNode As System.Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        If ChildNode Is Nothing Then
            Exit Sub
        End If
        If ChildNode.HasChildNodes = True Then
            ' The grid is resized only when the section has more than three children; with three
            ' or fewer the existing rows are reused, starting from row 0.
            If ChildNode.ChildNodes.Count > 3 Then
                sprTDS16A_Sheet1.RowCount = ChildNode.ChildNodes.Count
            End If

            ' The row index is the child's position cnt, not a separate counter, so a child that
            ' is not TDSonOthThanSal still uses up a row and leaves it blank.
            For cnt As Integer = 0 To ChildNode.ChildNodes.Count - 1
                MainNode = ChildNode.ChildNodes(cnt)

                If Not MainNode Is Nothing Then
                    Select Case MainNode.Name.Replace(strVar, "")
                        Case "TDSonOthThanSal"
                            If MainNode.HasChildNodes = True Then
                                Dim ChildChildNode As System.Xml.XmlNode
                                For Count As Integer = 0 To MainNode.ChildNodes.Count - 1
                                    ChildChildNode = MainNode.ChildNodes(Count)

                                    If Not ChildChildNode Is Nothing Then
                                        Select Case ChildChildNode.Name.Replace(strVar, "")
                                            Case "TDSCreditName"
                                                ' The credit-name code is turned into display text:
                                                ' "S" becomes "S - Self" and "O" becomes "O - Other
                                                ' PAN"; any other code clears column 0.
                                                If ChildChildNode.ChildNodes(0).InnerText = "S" Then
                                                    sprTDS16A_Sheet1.Cells(cnt, 0).Text = "S - Self"
                                                ElseIf ChildChildNode.ChildNodes(0).InnerText = "O" Then
                                                    sprTDS16A_Sheet1.Cells(cnt, 0).Text = "O - Other PAN"
                                                Else
                                                    sprTDS16A_Sheet1.Cells(cnt, 0).Text = ""
                                                End If

                                            Case "EmployerOrDeductorOrCollectDetl"
                                                ' Columns 1 and 2 take the texts of the first and
                                                ' second children of the deductor details node.
                                                sprTDS16A_Sheet1.Cells(cnt, 1).Text = IIf(ChildChildNode.ChildNodes(0) Is Nothing, 0, ChildChildNode.ChildNodes(0).InnerText)
                                                sprTDS16A_Sheet1.Cells(cnt, 2).Text = IIf(ChildChildNode.ChildNodes(1) Is Nothing, 0, ChildChildNode.ChildNodes(1).InnerText)

                                            Case "UniqueTDSCerNo"
                                                ' Columns 3 to 5 take the whole inner text of the
                                                ' certificate number, deduction year and
                                                ' brought-forward amount nodes.
                                                sprTDS16A_Sheet1.Cells(cnt, 3).Text = ChildChildNode.InnerText

                                            Case "DeductedYr"
                                                sprTDS16A_Sheet1.Cells(cnt, 4).Text = ChildChildNode.InnerText

                                            Case "BroughtFwdTDSAmt"
                                                sprTDS16A_Sheet1.Cells(cnt, 5).Text = ChildChildNode.InnerText

                                            ' The credit details are matched by element name, not
                                            ' position, so their order in the file does not
                                            ' matter; deducted amounts fill columns 6 to 9 and
                                            ' claimed amounts fill 10 to 13.
                                            Case "TaxDeductCreditDtls"
                                                For CC As Integer = 0 To ChildChildNode.ChildNodes.Count - 1
                                                    Select Case ChildChildNode.ChildNodes(CC).Name.Replace(strVar, "")
                                                        Case "TaxDeductedOwnHands"
                                                            sprTDS16A_Sheet1.Cells(cnt, 6).Text = ChildChildNode.ChildNodes(CC).InnerText

                                                        Case "TaxDeductedIncome"
                                                            sprTDS16A_Sheet1.Cells(cnt, 7).Text = ChildChildNode.ChildNodes(CC).InnerText

                                                        Case "TaxDeductedTDS"
                                                            sprTDS16A_Sheet1.Cells(cnt, 8).Text = ChildChildNode.ChildNodes(CC).InnerText

                                                        Case "TaxDeductedSpouseOthPrsnPAN"
                                                            sprTDS16A_Sheet1.Cells(cnt, 9).Text = ChildChildNode.ChildNodes(CC).InnerText

                                                        Case "TaxClaimedOwnHands"
                                                            sprTDS16A_Sheet1.Cells(cnt, 10).Text = ChildChildNode.ChildNodes(CC).InnerText

                                                        Case "TaxClaimedIncome"
                                                            sprTDS16A_Sheet1.Cells(cnt, 11).Text = ChildChildNode.ChildNodes(CC).InnerText

                                                        Case "TaxClaimedTDS"
                                                            sprTDS16A_Sheet1.Cells(cnt, 12).Text = ChildChildNode.ChildNodes(CC).InnerText

                                                        Case "TaxClaimedSpouseOthPrsnPAN"
                                                            sprTDS16A_Sheet1.Cells(cnt, 13).Text = ChildChildNode.ChildNodes(CC).InnerText
                                                    End Select
                                                Next
                                            ' The carried-forward amount goes to the last filled
                                            ' column, 14, of the same row.
                                            Case "AmtCarriedFwd"
                                                sprTDS16A_Sheet1.Cells(cnt, 14).Text = ChildChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                    End Select

                End If
            Next
        End If

    End Sub
End Class
