' Copies a deduction entry from an XML node into one spreadsheet row, putting the exemption
' section code in column 0 and the amount in column 1.
Imports FarPoint.Win.Spread
Imports System.Xml
Imports ElvaTec
Imports Syncfusion.DocIO.DLS


Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Sub ImportCGDeduction(ByRef spread As SheetView, ByVal Row As Integer, ByVal strVar As String, ByVal RootNode As XmlNode)
        ' Top Node '
        Dim ChildNode As XmlNode

        ' A missing node leaves the row unchanged.
        If RootNode Is Nothing Then Exit Sub
        ' Nodes having child '
        If RootNode.HasChildNodes Then
            Dim ntotal = RootNode.ChildNodes.Count - 1

            For i = 0 To ntotal
                'Remain Top Node'
                ChildNode = RootNode.ChildNodes(i)
                If ChildNode IsNot Nothing Then
                    ' strVar is removed wherever it appears in the element name, so a prefixed
                    ' name like "ITRForm:ExemptionAmount" with strVar "ITRForm:" still matches;
                    ' other child names are ignored.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "ExemptionSecCode"
                            spread.Cells(Row, 0).Text = ChildNode.InnerText
                        Case "ExemptionAmount"
                            spread.Cells(Row, 1).Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub


End Class
