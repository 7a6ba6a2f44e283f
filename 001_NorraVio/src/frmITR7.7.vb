' Part of the ITR-7 form that handles preview, XML validation and XML import. An import click asks
' for a file, clears the form and passes the path to ImportFromXML. ImportFromXML loads the
' document, binds the namespace prefix and calls one importer per schedule in a fixed order. Each
' importer finds its root element, matches child element names with the prefix removed, and writes
' the values into grid cells and text boxes. ImportITRScheduleI fills the accumulated-amount grid
' one row per ScheduleI element, then sets the six total boxes.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing.Printing

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid sheet for Schedule I, one row per ScheduleI element: column 0 holds the year text,
    ''' column 2 the purpose text, and columns 1 and 3–7 the amounts read with Val.
    ''' </summary>
    Friend WithEvents sprAmtAccumulatedDetail_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Total boxes. txtAccumulate gets TotAmountAccumlated, and txtAccumulate1 to txtAccumulate5
    ''' get the applied-previous-year, invested, applied-during-year, balance and deemed totals, in
    ''' that order, not in the order declared here.
    ''' </summary>
    Friend WithEvents txtAccumulate4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAccumulate3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAccumulate2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAccumulate1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAccumulate As System.Windows.Forms.TextBox
    Friend WithEvents txtAccumulate5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Hidden until an XML import finishes, so the save only appears once the form holds imported
    ''' data.
    ''' </summary>
    Friend WithEvents btnSaveToComputation As System.Windows.Forms.Button

    Private Sub PicPreview_Click(eventSender As Object, eventArgs As EventArgs)
        ' Any error logs the routine name, reports it and leaves through the exit label.
        On Error GoTo PicPreview_Click_Error
        Me.Cursor = Cursors.WaitCursor
        WordPrint()
        Me.Cursor = Cursors.Default
PicPreview_Click_EH:
        Exit Sub
PicPreview_Click_Error:
        LogError("frmITR7 - PicPreview_Click")
        ReportErrors()
        Resume PicPreview_Click_EH
    End Sub

    Private Sub picValidateXML_Click(eventSender As Object, eventArgs As EventArgs)
        Dim objFrmValiXML As New XMLValidation
        objFrmValiXML.ITRSelection("7", "")
    End Sub

    Private Sub PicImportXML_Click(eventSender As Object, eventArgs As EventArgs)
        On Error GoTo PicImportXML_Click_Error
        Dim OpenFile As New OpenFileDialog
        OpenFile.DefaultExt = ".xml"
        OpenFile.Filter = "XML File (*.xml)|*.xml"
        ' Cancelling returns before ClearForm, so data already on the form is kept.
        If OpenFile.ShowDialog() = DialogResult.Cancel Then Exit Sub

        Call ClearForm()
        Call ImportFromXML(OpenFile.FileName)
        ' The blue label tells the user the current values came from an imported file.
        lblFillFrom.Text = "Fill From Import XML"
        lblFillFrom.ForeColor = Color.Blue
        Me.Cursor = Cursors.Default
        btnSaveToComputation.Visible = True
PicImportXML_Click_EH:
        Exit Sub
PicImportXML_Click_Error:
        LogError("frmITR7 - PicImportXML_Click")
        ReportErrors()
        Resume PicImportXML_Click_EH
    End Sub

#Region "Import From XML"
    Private Sub ImportFromXML(ByVal FileName As String)
        Dim XMLDoc As Xml.XmlDocument
        Dim xmlns As String
        Dim nsmgr As Xml.XmlNamespaceManager
        Dim strVar As String

        ' Every error is skipped, including a failed Load. The code carries on, and each importer
        ' runs against whatever the document holds, possibly nothing.
        On Error Resume Next
        XMLDoc = New Xml.XmlDocument
        XMLDoc.Load(FileName)
        ' The prefix serves two purposes: it is used inside each XPath query, and it is stripped
        ' from node names before they are matched.
        strVar = "ITRForm:"

        nsmgr = New Xml.XmlNamespaceManager(XMLDoc.NameTable())
        xmlns = "http://incometaxindiaefiling.gov.in/Corpmaster"
        ' Without binding the prefix to the namespace, the prefixed XPath queries in the importers
        ' would not resolve against the file's elements.
        nsmgr.AddNamespace("ITRForm", xmlns)

        ' Clearing here as well means callers other than the click handler also start from an
        ' empty form.
        ClearForm()

        ' The importers are independent calls that share the document, the prefix and the
        ' namespace manager, and each is given the name of its own root element.
        ImportPartA_GEN1(XMLDoc, strVar, "PartA_GEN1", nsmgr)
        ImportPartA_AuditInfo(XMLDoc, strVar, "PartA_GEN2", nsmgr)
        ImportVerification(XMLDoc, strVar, "Verification", nsmgr)
        ImportITRScheduleI(XMLDoc, strVar, "ITRScheduleI", nsmgr)
        ImportITRScheduleJ(XMLDoc, strVar, "ITRScheduleJ", nsmgr)
        ImportITRScheduleK(XMLDoc, strVar, "ITRScheduleK", nsmgr)
        ImportScheduleLA(XMLDoc, strVar, "ScheduleLA", nsmgr)
        ImportScheduleET(XMLDoc, strVar, "ScheduleET", nsmgr)
        ImportScheduleER(XMLDoc, strVar, "ScheduleER", nsmgr)
        ImportScheduleHP(XMLDoc, strVar, "ScheduleHP", nsmgr)
        ImportScheduleCG(XMLDoc, strVar, "ScheduleCG", nsmgr)
        ImportScheduleOS(XMLDoc, strVar, "ScheduleOS", nsmgr)
        ImportScheduleVC(XMLDoc, strVar, "ScheduleVC", nsmgr)
        ImportScheduleOA(XMLDoc, strVar, "ScheduleOA", nsmgr)
        ImportITR4ScheduleBP(XMLDoc, strVar, "CorpScheduleBP", nsmgr)
        ImportScheduleCYLA(XMLDoc, strVar, "ScheduleCYLA", nsmgr)
        ImportScheduleMAT(XMLDoc, strVar, "ScheduleMAT", nsmgr)
        ImportScheduleMATC(XMLDoc, strVar, "ScheduleMATC", nsmgr)
        ImportITRScheduleAMT(XMLDoc, strVar, "ITRScheduleAMT", nsmgr)
        ImportITRScheduleAMTC(XMLDoc, strVar, "ITRScheduleAMTC", nsmgr)
        ImportScheduleSI(XMLDoc, strVar, "ScheduleSI", nsmgr)
        ImportScheduleIT(XMLDoc, strVar, "ScheduleIT", nsmgr)
        ImportScheduleTDS2(XMLDoc, strVar, "ScheduleTDS2", nsmgr)
        ImportScheduleTDS3(XMLDoc, strVar, "ScheduleTDS3", nsmgr)
        ImportScheduleTCS(XMLDoc, strVar, "ScheduleTCS", nsmgr)
        ImportItrScheduleFsiAy2014(XMLDoc, strVar, "ItrScheduleFsiAy2014", nsmgr)
        ImportScheduleTR1(XMLDoc, strVar, "ScheduleTR1", nsmgr)
        ImportScheduleFA(XMLDoc, strVar, "ScheduleFA", nsmgr)
        ImportPartB_TI(XMLDoc, strVar, "PartB_TI", nsmgr)
        ImportPartB_TTI(XMLDoc, strVar, "PartB_TTI", nsmgr)

    End Sub

#Region "Schedule I - Particulators of Deduction under Chapter VIA"
    Private Sub ImportITRScheduleI(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim ScheduleNode, node As Xml.XmlNode
        Dim nodename As String
        Dim counter As Integer = 0

        ' The leading "//" finds the schedule root at any depth. If it is absent, the sub returns
        ' without touching the form.
        ScheduleNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        If Not ScheduleNode Is Nothing Then
            If ScheduleNode.HasChildNodes Then
                For i As Integer = 0 To ScheduleNode.ChildNodes.Count - 1
                    'get a child of SchduleNode
                    node = ScheduleNode.ChildNodes(i)
                    If Not node Is Nothing Then
                        ' Removing the prefix lets the Case labels use bare element names.
                        nodename = node.Name.Replace(strVar, "")

                        Select Case nodename

                            ' A ScheduleI element becomes one grid row. Counter advances only for
                            ' elements that have children, so empty ones consume no row.
                            Case "ScheduleI"
                                If node.HasChildNodes Then
                                    Dim childNode As Xml.XmlNode
                                    ' The grid grows when the current row is the last one. For
                                    ' example, with RowCount 1 and counter 0, it grows to 2, so a
                                    ' spare row always remains below the one being filled.
                                    If counter >= sprAmtAccumulatedDetail_Sheet1.RowCount - 1 Then
                                        sprAmtAccumulatedDetail_Sheet1.RowCount += 1
                                    End If
                                    For j As Integer = 0 To node.ChildNodes.Count - 1
                                        'get a child of SchduleNode1
                                        childNode = node.ChildNodes(j)
                                        If Not childNode Is Nothing Then

                                            nodename = childNode.Name.Replace(strVar, "")

                                            Select Case nodename

                                                Case "AccumlatedYear"
                                                    ' A four-character year becomes a range. For "2013",
                                                    ' Val gives 2013, the last two digits "13" plus 1
                                                    ' give 14, and the cell shows "2013-14". Any other
                                                    ' length is shown as written.
                                                    sprAmtAccumulatedDetail_Sheet1.Cells(counter, 0).Text = IIf(childNode.InnerText.Length = 4, Val(childNode.InnerText.ToString()).ToString + "-" + (Val(Microsoft.VisualBasic.Right(childNode.InnerText, 2)) + 1).ToString, childNode.InnerText)

                                                Case "AmountAccumlated"
                                                    ' Val reads only the leading number, so empty or
                                                    ' non-numeric text gives 0.
                                                    sprAmtAccumulatedDetail_Sheet1.Cells(counter, 1).Text = Val(childNode.InnerText)

                                                Case "AccumulationPurpose"
                                                    sprAmtAccumulatedDetail_Sheet1.Cells(counter, 2).Text = childNode.InnerText

                                                Case "AmountAppliedPreviousYear"
                                                    sprAmtAccumulatedDetail_Sheet1.Cells(counter, 3).Text = Val(childNode.InnerText)

                                                Case "AmountInvested"
                                                    sprAmtAccumulatedDetail_Sheet1.Cells(counter, 4).Text = Val(childNode.InnerText)

                                                Case "AmountAppliedDuringYear"
                                                    sprAmtAccumulatedDetail_Sheet1.Cells(counter, 5).Text = Val(childNode.InnerText)

                                                Case "BalanceAmount"
                                                    sprAmtAccumulatedDetail_Sheet1.Cells(counter, 6).Text = Val(childNode.InnerText)

                                                Case "AmountDeemedUs11"
                                                    sprAmtAccumulatedDetail_Sheet1.Cells(counter, 7).Text = Val(childNode.InnerText)

                                            End Select
                                        End If
                                    Next
                                    counter = counter + 1
                                End If
                            ' The Tot* elements are direct children of the schedule root, not of
                            ' ScheduleI, so they fill the text boxes rather than the grid.
                            Case "TotAmountAccumlated"
                                txtAccumulate.Text = Val(node.InnerText)

                            Case "TotAmountAppliedPreviousYear"
                                txtAccumulate1.Text = Val(node.InnerText)

                            Case "TotAmountInvested"
                                txtAccumulate2.Text = Val(node.InnerText)

                            Case "TotAmountAppliedDuringYear"
                                txtAccumulate3.Text = Val(node.InnerText)

                            Case "TotBalanceAmount"
                                txtAccumulate4.Text = Val(node.InnerText)

                            Case "TotAmountDeemedUs11"
                                txtAccumulate5.Text = Val(node.InnerText)

                        End Select
                    End If
                Next
            End If
        End If
    End Sub


#End Region
#End Region
End Class
