Imports System.Xml

' Members that frmITR3 calls and that stand nowhere in the code, written from their callers.
Partial Class frmITR3

    ' The schedules of the Word return (WordPrint): each fills the "[Schedule:Control]" fields of its schedule in ITRDoc.
    Private Sub PopulateWord5A()
        PopulateWordSchedule(ITRDoc, Me, "5A")
    End Sub

    Private Sub PopulateWord80GA()
        PopulateWordSchedule(ITRDoc, Me, "80GA")
    End Sub

    Private Sub PopulateWord80GB()
        PopulateWordSchedule(ITRDoc, Me, "80GB")
    End Sub

    Private Sub PopulateWord80GC()
        PopulateWordSchedule(ITRDoc, Me, "80GC")
    End Sub

    Private Sub PopulateWord80GD()
        PopulateWordSchedule(ITRDoc, Me, "80GD")
    End Sub

    Private Sub PopulateWordAL()
        PopulateWordSchedule(ITRDoc, Me, "AL")
    End Sub

    ' The acknowledgement of a return filed without digital signature: a Word document of its own.
    Private Sub PopulateWordAcknowledgement16()
        PopulateWordDocument(Me, txtPAN.Text, "Acknowledgement16")
    End Sub

    Private Sub PopulateWordBP()
        PopulateWordSchedule(ITRDoc, Me, "BP")
    End Sub

    Private Sub PopulateWordBankSchedule()
        PopulateWordSchedule(ITRDoc, Me, "BankSchedule")
    End Sub

    Private Sub PopulateWordCG()
        PopulateWordSchedule(ITRDoc, Me, "CG")
    End Sub

    Private Sub PopulateWordFA()
        PopulateWordSchedule(ITRDoc, Me, "FA")
    End Sub

    Private Sub PopulateWordFSI()
        PopulateWordSchedule(ITRDoc, Me, "FSI")
    End Sub

    Private Sub PopulateWordIF()
        PopulateWordSchedule(ITRDoc, Me, "IF")
    End Sub

    Private Sub PopulateWordLossese()
        PopulateWordSchedule(ITRDoc, Me, "Lossese")
    End Sub

    Private Sub PopulateWordOS()
        PopulateWordSchedule(ITRDoc, Me, "OS")
    End Sub

    Private Sub PopulateWordPI()
        PopulateWordSchedule(ITRDoc, Me, "PI")
    End Sub

    Private Sub PopulateWordPTI()
        PopulateWordSchedule(ITRDoc, Me, "PTI")
    End Sub

    Private Sub PopulateWordSI()
        PopulateWordSchedule(ITRDoc, Me, "SI")
    End Sub

    Private Sub PopulateWordSPI()
        PopulateWordSchedule(ITRDoc, Me, "SPI")
    End Sub

    Private Sub PopulateWordSalary()
        PopulateWordSchedule(ITRDoc, Me, "Salary")
    End Sub

    Private Sub PopulateWordSchHP()
        PopulateWordSchedule(ITRDoc, Me, "SchHP")
    End Sub

    Private Sub PopulateWordTDS()
        PopulateWordSchedule(ITRDoc, Me, "TDS")
    End Sub

    Private Sub PopulateWordTI()
        PopulateWordSchedule(ITRDoc, Me, "TI")
    End Sub

    Private Sub PopulateWordTR()
        PopulateWordSchedule(ITRDoc, Me, "TR")
    End Sub

    Private Sub PopulateWordTTI()
        PopulateWordSchedule(ITRDoc, Me, "TTI")
    End Sub

    Private Sub PopulateWordVIA()
        PopulateWordSchedule(ITRDoc, Me, "VIA")
    End Sub

    ' The return's name in the saved file's name (set by the save before streReturnFile is built).
    Dim strITRName As String

    ' Reads Schedule BPA back into the grid and boxes that GenerateXML writes it from.
    Private Sub ImportScheduleBPA(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim xNodeRoot As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If xNodeRoot Is Nothing Then Exit Sub
        Dim intRow As Integer = 0
        For Each xNode As XmlNode In xNodeRoot.ChildNodes
            Select Case xNode.Name.Replace(strVar, "")
                Case "PartnerFirmIncomes"
                    If sprDetailsofInvfrmPartener_Sheet1.RowCount <= intRow Then sprDetailsofInvfrmPartener_Sheet1.RowCount = intRow + 1
                    For Each xChild As XmlNode In xNode.ChildNodes
                        Select Case xChild.Name.Replace(strVar, "")
                            Case "FirmPAN" : sprDetailsofInvfrmPartener_Sheet1.Cells(intRow, 0).Text = xChild.InnerText
                            Case "FirmSalBonComRen" : sprDetailsofInvfrmPartener_Sheet1.Cells(intRow, 1).Value = Val(xChild.InnerText)
                            Case "IntFirmCap" : sprDetailsofInvfrmPartener_Sheet1.Cells(intRow, 2).Value = Val(xChild.InnerText)
                            Case "TotalIncome" : sprDetailsofInvfrmPartener_Sheet1.Cells(intRow, 3).Value = Val(xChild.InnerText)
                            Case "Expenses" : sprDetailsofInvfrmPartener_Sheet1.Cells(intRow, 4).Value = Val(xChild.InnerText)
                            Case "NetIncome" : sprDetailsofInvfrmPartener_Sheet1.Cells(intRow, 5).Value = Val(xChild.InnerText)
                        End Select
                    Next
                    intRow = intRow + 1
                Case "Total"
                    For Each xChild As XmlNode In xNode.ChildNodes
                        Select Case xChild.Name.Replace(strVar, "")
                            Case "AggreFirmSalBonComRen" : txtTotalRemuneration.Text = xChild.InnerText
                            Case "AggreIntFirmCap" : txtTotalInterestReceived.Text = xChild.InnerText
                            Case "AggreTotalIncome" : txtTotalFirmIncome.Text = xChild.InnerText
                            Case "AggreExpensesTotal" : txtTotalExpenses.Text = xChild.InnerText
                            Case "AggreNetIncome" : txtNetFirmIncome.Text = xChild.InnerText
                        End Select
                    Next
                Case "DeductSchemeUs35AC" : txtDeduction35AC.Text = xNode.InnerText
                Case "NetIncFrmBus" : txtNetTotalFromBP.Text = xNode.InnerText
            End Select
        Next
    End Sub

End Class
