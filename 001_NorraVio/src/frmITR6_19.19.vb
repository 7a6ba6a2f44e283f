' Copies an exemption section code and amount from the child elements of an XML node into columns
' 0 and 1 of one sheet row.
Imports System.ComponentModel
Imports System.Resources
Imports System.Xml
Imports FarPoint.Win.Spread
Imports BKG = System.ComponentModel.BackgroundWorker

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Private Sub ImportCGDeduction(ByRef spread As FarPoint.Win.Spread.SheetView, ByVal Row As Integer, ByVal strVar As String, ByVal RootNode As XmlNode)
        ' Any error, such as an invalid row index, skips that statement and processing continues
        ' with the next one.
        On Error Resume Next

        If RootNode Is Nothing Then
            Exit Sub
        End If
        If RootNode.HasChildNodes = True Then
            Dim oNode As XmlNode
            For idx As Integer = 0 To RootNode.ChildNodes.Count - 1
                oNode = CType(RootNode.ChildNodes.Item(idx), XmlNode)
                If oNode IsNot Nothing Then
                    ' Removing strVar lets prefixed names match: with strVar "ns:",
                    ' "ns:ExemptionAmount" becomes "ExemptionAmount". Other names are ignored, and
                    ' a repeated name overwrites the cell.
                    Select Case oNode.Name.Replace(strVar, "")
                        Case "ExemptionSecCode"
                            spread.Cells(Row, 0).Text = oNode.InnerText
                        Case "ExemptionAmount"
                            spread.Cells(Row, 1).Text = oNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub

End Class
