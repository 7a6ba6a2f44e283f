' Fills the form's audit, business-activity and GST controls from an already loaded XML return.
' The single method first finds the element named strVar plus RootNodeName anywhere in the
' document and walks its AuditInfo and NatOfBus children. It then finds ScheduleGST the same way
' and writes one sheet row per entry. Element names are matched after removing strVar from them,
' so strVar acts as the prefix shared by the XPath query and the node names. Rows of the audit and
' report sheets are appended, while the business-activity and GST sheets are written by child
' position.
Imports System.Xml

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' nsmgr must resolve whatever prefix strVar carries in the XPath, or SelectSingleNode finds
    ''' nothing and both sections can be skipped.
    ''' </summary>
    Private Sub ImportPartA_GEN2(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any statement that raises an error, such as CDate on text that is not a date or reading
        ' a child that is absent, is skipped and the walk carries on with the next statement.
        On Error Resume Next
        ' iCnt is the next sprAuditSec row for AuditDetails entries; it starts at zero and rises
        ' by one per entry in document order.
        Dim iCnt As Integer = 0
        Dim XMLAuditSec As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A missing audit section does not return here, so the GST schedule below is still
        ' imported.
        If XMLAuditSec Is Nothing Then

        Else
            If XMLAuditSec.HasChildNodes Then
                For MainCtr As Integer = 0 To XMLAuditSec.ChildNodes.Count - 1
                    Dim childNode As XmlNode = XMLAuditSec.ChildNodes(MainCtr)
                    If childNode IsNot Nothing Then
                        ' Only AuditInfo and NatOfBus are handled; any other child name falls
                        ' through the Select and is ignored.
                        Select Case childNode.Name.Replace(strVar, "")
                            Case "AuditInfo"
                                If childNode.HasChildNodes Then
                                    For k = 0 To childNode.ChildNodes.Count - 1
                                        Dim subChildNode As XmlNode = childNode.ChildNodes(k)
                                        If subChildNode IsNot Nothing Then
                                            Select Case subChildNode.Name.Replace(strVar, "")
                                                Case "LiableSec44AAflg"
                                                    ' Only the exact text "Y" selects Yes; empty text,
                                                    ' "N" or a lower-case "y" all give No.
                                                    If subChildNode.InnerText = "Y" Then
                                                        cboSec44AAYesNo.Text = "Yes"
                                                    Else
                                                        cboSec44AAYesNo.Text = "No"
                                                    End If

                                                Case "LiableSec44ABflg"
                                                    If subChildNode.InnerText = "Y" Then
                                                        cboSec44ABabYesNo.Text = "Yes"
                                                    Else
                                                        cboSec44ABabYesNo.Text = "No"
                                                    End If
                                                Case "AuditAccountantFlg"
                                                    If subChildNode.InnerText = "Y" Then
                                                        cboAccountant.Text = "Yes"
                                                    Else
                                                        cboAccountant.Text = "No"
                                                    End If
                                                Case "AuditReportFurnishDate"
                                                    ' The text is parsed by CDate and shown day first,
                                                    ' so "2023-09-30" becomes "30/09/2023".
                                                    mskFurnishingDate.Text = Format(CDate(subChildNode.InnerText), "dd/MM/yyyy")
                                                Case "AuditorName"
                                                    txtAuditorName.Text = subChildNode.InnerText
                                                Case "AuditorMemNo"
                                                    txtAuditorMembershipNo.Text = subChildNode.InnerText
                                                Case "AudFrmName"
                                                    txtAuditorNameProprietorshipFirm.Text = subChildNode.InnerText
                                                Case "AudFrmRegNo"
                                                    txtAuditFirmRegNo.Text = subChildNode.InnerText
                                                Case "AudFrmPAN"
                                                    mskAuditorPAN.Text = subChildNode.InnerText
                                                Case "AuditDate"
                                                    mskDateofAuditReport1.Text = Format(CDate(subChildNode.InnerText), "dd/MM/yyyy")
                                                Case "LiableSec92Eflg"
                                                    ' The check box is ticked only for "Y" and cleared
                                                    ' for any other text.
                                                    chk92E.Checked = If(subChildNode.InnerText = "Y", True, False)
                                                Case "AuditDetails92E"
                                                    ' The date is read from the first child of
                                                    ' AuditDetails92E by position, not by name.
                                                    msk92E.Text = Format(CDate(subChildNode.ChildNodes(0).InnerText), "dd/MM/yyyy")
                                                Case "AuditDetails"
                                                    ' The sheet grows by one row when iCnt reaches its
                                                    ' last row, e.g. RowCount 3 and iCnt 2 gives
                                                    ' RowCount 4, so row 2 is written and a blank row
                                                    ' follows it.
                                                    If (iCnt >= sprAuditSec_Sheet1.RowCount - 1) Then
                                                        sprAuditSec_Sheet1.RowCount += 1
                                                    End If
                                                    ' The first child goes to column 0 and the second
                                                    ' child, parsed as a date, to column 1; both are
                                                    ' taken by position.
                                                    sprAuditSec_Sheet1.Cells(iCnt, 0).Text = subChildNode.ChildNodes(0).InnerText
                                                    sprAuditSec_Sheet1.Cells(iCnt, 1).Text = Format(CDate(subChildNode.ChildNodes(1).InnerText), "dd/MM/yyyy")
                                                    ' cbo92E is switched to Yes once any row of the
                                                    ' sheet holds data, and it is never set back to No
                                                    ' here.
                                                    If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then cbo92E.Text = "Yes"
                                                    iCnt += 1

                                                Case "AuditReportDetails"
                                                    If subChildNode.HasChildNodes Then
                                                        Dim ReportChildNode As XmlNode
                                                        ' The sheet's non-empty row count is used as the
                                                        ' target row, so each AuditReportDetails entry is
                                                        ' written into the row after those already counted.
                                                        Dim RowNo As Int16 = sprAuditReport_Sheet1.NonEmptyRowCount
                                                        If RowNo >= sprAuditReport_Sheet1.RowCount - 1 Then
                                                            sprAuditReport_Sheet1.RowCount += 1
                                                        End If
                                                        For MainCtr1 As Integer = 0 To subChildNode.ChildNodes.Count - 1
                                                            ReportChildNode = subChildNode.ChildNodes(MainCtr1)

                                                            If ReportChildNode IsNot Nothing Then
                                                                Select Case ReportChildNode.Name.Replace(strVar, "")
                                                                    ' Columns are fixed as Act 0, Section 1, Date 2 and
                                                                    ' ActOthers 3, whatever order the child elements
                                                                    ' come in.
                                                                    Case "AuditReportAct"
                                                                        sprAuditReport_Sheet1.Cells(RowNo, 0).Value = ReportChildNode.InnerText
                                                                    Case "AuditReportActOthers"
                                                                        sprAuditReport_Sheet1.Cells(RowNo, 3).Value = ReportChildNode.InnerText
                                                                    Case "AuditReportSection"
                                                                        sprAuditReport_Sheet1.Cells(RowNo, 1).Value = ReportChildNode.InnerText
                                                                    Case "AuditReportDate"
                                                                        ' Text that IsDate rejects leaves the date cell
                                                                        ' unchanged instead of relying on the suppressed
                                                                        ' error.
                                                                        If IsDate(ReportChildNode.InnerText) Then
                                                                            sprAuditReport_Sheet1.Cells(RowNo, 2).Value = Format(CDate(ReportChildNode.InnerText), "dd/MM/yyyy")
                                                                        End If
                                                                End Select
                                                            End If
                                                        Next
                                                    End If
                                            End Select
                                        End If
                                    Next
                                End If
                            ' Each NatureOfBusiness entry goes into the row that matches its
                            ' position among the NatOfBus children.
                            Case "NatOfBus"
                                If childNode.HasChildNodes Then
                                    ' The sheet is resized only for more than five entries, e.g.
                                    ' seven entries give seven rows, while three entries keep the
                                    ' current row count.
                                    If childNode.ChildNodes.Count > 5 Then
                                        sprBusinessActivity_Sheet1.RowCount = childNode.ChildNodes.Count
                                    End If
                                    For BusCtr As Integer = 0 To childNode.ChildNodes.Count - 1
                                        If childNode.ChildNodes(BusCtr) IsNot Nothing Then
                                            Select Case childNode.ChildNodes(BusCtr).Name.Replace(strVar, "")
                                                Case "NatureOfBusiness"
                                                    sprBusinessActivity_Sheet1.Cells(BusCtr, 0).Text = childNode.ChildNodes(BusCtr).ChildNodes(0).InnerText
                                                    ' An index past the end of an XmlNodeList yields
                                                    ' Nothing, so these checks let an entry with one or
                                                    ' two children fill only the columns it has.
                                                    If childNode.ChildNodes(BusCtr).ChildNodes(1) IsNot Nothing Then
                                                        sprBusinessActivity_Sheet1.Cells(BusCtr, 1).Text = childNode.ChildNodes(BusCtr).ChildNodes(1).InnerText
                                                    End If
                                                    If childNode.ChildNodes(BusCtr).ChildNodes(2) IsNot Nothing Then
                                                        sprBusinessActivity_Sheet1.Cells(BusCtr, 2).Text = childNode.ChildNodes(BusCtr).ChildNodes(2).InnerText
                                                    End If
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If

                Next
            End If
        End If

        ' The GST schedule is searched across the whole document, independent of whether the audit
        ' section existed, and its absence ends the import.
        XMLAuditSec = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleGST", nsmgr)
        If XMLAuditSec Is Nothing Then Return

        If XMLAuditSec.HasChildNodes Then
            ' MainCtr is both the index of the GST entry and its sheet row.
            Dim MainCtr As Int16
            For MainCtr = 0 To XMLAuditSec.ChildNodes.Count - 1
                Dim ChildMainNode As XmlNode = XMLAuditSec.ChildNodes(MainCtr)
                If ChildMainNode.HasChildNodes Then
                    For subChildCtr As Integer = 0 To ChildMainNode.ChildNodes.Count - 1
                        ' The check runs once per child, so one entry can add several rows, e.g.
                        ' on an empty sheet the first child adds a row because 0 >= -1.
                        If MainCtr >= sprGST_Sheet1.NonEmptyRowCount - 1 Then
                            sprGST_Sheet1.RowCount += 1
                        End If
                        Dim subChildNode As XmlNode = ChildMainNode.ChildNodes(subChildCtr)
                        Select Case subChildNode.Name.Replace(strVar, "")
                            Case "GSTINNo"
                                ' GSTINNo fills column 0 as text and AmtTurnGrossRcptGSTIN fills
                                ' column 1 as the raw element text; other child names are ignored.
                                sprGST_Sheet1.Cells(MainCtr, 0).Text = subChildNode.InnerText
                            Case "AmtTurnGrossRcptGSTIN"
                                sprGST_Sheet1.Cells(MainCtr, 1).Value = subChildNode.InnerText
                        End Select
                    Next
                End If
            Next
        End If
    End Sub
End Class
