Imports System.Xml

''' <summary>
''' Reads elements of a return XML downloaded from the department (pre-filled data) for the import
''' routines. Written from its callers: GetElement gives the first node that the XPath finds under the
''' namespace manager, or Nothing.
''' </summary>
Public Class clsInputXMLFromITD
    Public Shared Function GetElement(ByVal XmlDoc As XmlDocument, ByVal strXPath As String, ByVal nsmgr As XmlNamespaceManager) As XmlNode
        Return XmlDoc.SelectSingleNode(strXPath, nsmgr)
    End Function
End Class
