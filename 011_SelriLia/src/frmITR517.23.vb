' Fills the sprDPM_Sheet1 grid from the ScheduleDPM section of the form's loaded XmlDoc. It
' queries with nsmgr and strips the strVar prefix from every element name before comparing it.
' Each rate element under PlantMachinery picks a grid column, and the fields inside its first
' child pick the row, giving one column per rate and sixteen rows of fields. Errors are swallowed,
' so a malformed document leaves a partly filled grid rather than raising an exception.
Option Strict Off
Option Explicit On

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Needs XmlDoc, nsmgr and strVar set before it runs. It only writes cells and never clears
    ''' them, so values from an earlier import stay wherever the new document has no matching
    ''' element.
    ''' </summary>
    Private Sub ImportScheduleDPM()

        Dim nodelist As System.Xml.XmlNode
        Dim node As System.Xml.XmlNode
        Dim innernode As System.Xml.XmlNode
        Dim columnIndex As Integer
        Dim i As Integer

        ' Any runtime error, such as a null node or an out-of-range cell, skips to the next
        ' statement, so one bad element does not stop the rest of the import.
        On Error Resume Next

        ' The "//" path returns only the first matching element anywhere in the document; despite
        ' its name, nodelist holds that single node.
        nodelist = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDPM", nsmgr)

        Dim rowIndex As Integer = 0

        ' Without a ScheduleDPM element there is nothing to import, so the grid is left unchanged.
        If nodelist Is Nothing Then Exit Sub

        Dim j As Integer = 0
        If nodelist.HasChildNodes Then
            For i = 0 To nodelist.ChildNodes.Count - 1
                node = nodelist.ChildNodes(i)
                If node IsNot Nothing Then
                    ' Replace removes the prefix wherever it occurs in the name, so prefixed and
                    ' unprefixed tags compare alike; children other than PlantMachinery are
                    ' ignored.
                    Select Case node.Name.Replace(strVar, "")

                        Case "PlantMachinery"
                            If node.HasChildNodes Then
                                For j = 0 To node.ChildNodes.Count - 1
                                    innernode = node.ChildNodes(j)
                                    ' Reset for each element. A tag outside the seven rates leaves
                                    ' it at 0, so its values land in column 0, while the rates
                                    ' fill columns 1 to 7; for example, Rate40 goes to column 3.
                                    columnIndex = 0

                                    Select Case innernode.Name.Replace(strVar, "")
                                        Case "Rate15"
                                            columnIndex = 1
                                        Case "Rate30"
                                            columnIndex = 2
                                        Case "Rate40"
                                            columnIndex = 3
                                        Case "Rate50"
                                            columnIndex = 4
                                        Case "Rate60"
                                            columnIndex = 5
                                        Case "Rate80"
                                            columnIndex = 6
                                        Case "Rate100"
                                            columnIndex = 7
                                    End Select
                                    If innernode.HasChildNodes Then
                                        ' Only the first child of the rate element is read; any
                                        ' further children are skipped.
                                        If innernode.ChildNodes(0).HasChildNodes Then
                                            For k = 0 To innernode.ChildNodes(0).ChildNodes.Count - 1

                                                ' Each field name fixes a row, from 0 for
                                                ' WDVFirstDay through 15 for WDVLastDay; unknown
                                                ' names are ignored, and a repeated name overwrites
                                                ' the same cell.
                                                Select Case innernode.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Val reads the leading number of the text, so
                                                        ' "1250.50" gives 1250.5, "12abc" gives 12, and
                                                        ' empty or non-numeric text gives 0; the number is
                                                        ' then stored back as the cell text.
                                                        sprDPM_Sheet1.Cells(0, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDPM_Sheet1.Cells(1, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDPM_Sheet1.Cells(2, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(3, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDPM_Sheet1.Cells(4, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDPM_Sheet1.Cells(5, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(6, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        sprDPM_Sheet1.Cells(7, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDPM_Sheet1.Cells(8, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDPM_Sheet1.Cells(9, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDPM_Sheet1.Cells(10, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AddlnDeprOnLessThan180DayAdditions"
                                                        sprDPM_Sheet1.Cells(11, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDPM_Sheet1.Cells(12, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDPM_Sheet1.Cells(13, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDPM_Sheet1.Cells(14, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "WDVLastDay"
                                                        sprDPM_Sheet1.Cells(15, columnIndex).Text = Val(innernode.ChildNodes(0).ChildNodes(k).InnerText)

                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If

    End Sub

End Class
