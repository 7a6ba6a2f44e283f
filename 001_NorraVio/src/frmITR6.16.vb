' Copies exemption data from an XML node's children into one spreadsheet row, with the section
' code in column 0 and the amount in column 1.
Partial Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub ImportCGDeduction(ByRef spread As FarPoint.Win.Spread.SheetView, Row As Integer, strVar As String, RootNode As Xml.XmlNode)
        On Error Resume Next
        Dim ChildNode As Xml.XmlNode
        Dim i As Integer
        'Checking if the node is nothing then exit the sub
        If RootNode Is Nothing Then Exit Sub

        If RootNode.HasChildNodes = True Then
            For i = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(i)

                If Not ChildNode Is Nothing Then
                    ' strVar is removed from each child's name, so with strVar "x" a node named
                    ' "xExemptionAmount" still matches; other names are ignored, and a repeated
                    ' name overwrites the earlier cell.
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
