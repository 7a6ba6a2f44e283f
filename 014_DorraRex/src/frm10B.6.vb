' Reads an XML file and passes its Declaration and Annexture sections, with the loaded document,
' to LoadDeclaration and LoadAnnexture. Each child of the root is visited in order, loses any ns2:
' or ns3: prefix, and its bare name picks the loader.
Imports System.Data.SqlClient
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter
Imports System.Xml
Imports EOTDLL
Imports Syncfusion.Pdf
Imports Syncfusion.DocIO
Imports Syncfusion.Pdf.Graphics
Imports System.Windows.Forms.ListView
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Chrome
Imports HtmlAgilityPack
Imports System.Net.Mail
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Data.OleDb

Partial Public Class frm10B
    Inherits System.Windows.Forms.Form

    Private Sub ImportXML(ByVal FileName As String)

        Dim VNA1 As Integer
        ' A statement that raises an error is skipped and execution continues, so failures here
        ' reach the caller as no exception.
        On Error Resume Next
        Dim VNA As Integer
        Dim xmldoc As New XmlDocument

        xmldoc.Load(FileName)
        Dim NodeName As String
        For VNA = 0 To xmldoc.DocumentElement.ChildNodes.Count - 1
            Dim fstChild As XmlNode = xmldoc.DocumentElement.ChildNodes(VNA)
            If fstChild.Equals(Nothing) Then
                Exit Sub
            End If

            ' VNA1 is never assigned, so a node is skipped when its first child has no children.
            If xmldoc.DocumentElement.ChildNodes(VNA).ChildNodes(VNA1).ChildNodes.Count = 0 Then
                Continue For
            End If
            If fstChild.Name.StartsWith("ns2:") Or fstChild.Name.StartsWith("ns3:") Then
                ' Both prefixes are four characters, so "ns2:Declaration" (15 characters) becomes
                ' Substring(4, 11), "Declaration".
                NodeName = fstChild.Name.Substring(4, fstChild.Name.Length - 4)
            Else
                NodeName = fstChild.Name
            End If

            ' CreationInfo, Form_Details and any other name take no action.
            Select Case NodeName
                Case "CreationInfo"
                Case "Form_Details"
                Case "Declaration"
                    LoadDeclaration(xmldoc, fstChild)
                Case "Annexture"
                    LoadAnnexture(xmldoc, fstChild)
                Case Else
            End Select
        Next

    End Sub

End Class
