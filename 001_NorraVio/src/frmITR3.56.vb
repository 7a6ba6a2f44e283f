' Fills the depreciation grid on sheet sprDPM_Sheet1 from an XML schedule already loaded into an
' XmlDocument. ImportScheduleDPM finds the schedule's root element and walks down to the
' PlantMachinery block. Each rate block inside it picks a grid column, and each amount element
' inside that block picks a grid row. The element text is copied into that cell as it stands.
' Nothing here parses or checks the numbers.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc
Imports System.Xml
Imports System.Xml.XPath

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "Import Schedules Part"

    ''' <summary>
    ''' strVar is the element-name prefix that is stripped before names are compared. RootNodeName
    ''' is the unprefixed schedule element name. nsmgr must resolve any namespace prefix in strVar
    ''' so the XPath query can match.
    ''' </summary>
    Private Sub ImportScheduleDPM(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error moves on to the next statement, so a bad cell index or a malformed
        ' node skips one step instead of stopping the import. Cells filled before the error stay
        ' filled.
        On Error Resume Next

        ' The leading "//" matches the first such element anywhere in the document. A second
        ' schedule with the same name would be ignored.
        Dim MainNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim IntRow As Integer = 0, ValColumn As Integer = 0
        ' A file without this schedule leaves the grid untouched.
        If MainNode Is Nothing Then Exit Sub
        Dim blnTotalFlg As Integer = 0
        Dim childnode, childnode1 As XmlNode

        If MainNode.HasChildNodes Then
            ' Siblings other than PlantMachinery fall through the Select and are ignored.
            For r As Integer = 0 To MainNode.ChildNodes.Count - 1
                childnode = MainNode.ChildNodes(r)

                If Not childnode Is Nothing Then
                    ' Replace removes strVar wherever it occurs in the name, not only at the
                    ' start. For example, with strVar "p:" the name "p:PlantMachinery" becomes
                    ' "PlantMachinery".
                    Select Case childnode.Name.Replace(strVar, "")
                        Case "PlantMachinery"
                            If childnode.HasChildNodes Then
                                For x As Integer = 0 To childnode.ChildNodes.Count - 1
                                    childnode1 = childnode.ChildNodes(x)
                                    ' ValColumn is reset for every child. A child other than
                                    ' Rate15, Rate30 or Rate40 keeps column 0, so its amounts land
                                    ' in column 0.
                                    ValColumn = 0
                                    Select Case childnode1.Name.Replace(strVar, "")
                                        Case "Rate15"
                                            ValColumn = 1
                                        Case "Rate30"
                                            ValColumn = 2
                                        Case "Rate40"
                                            ValColumn = 3
                                    End Select

                                    ' Only the first child of the rate element is read. Any
                                    ' further children of that rate element are skipped.
                                    If childnode1.HasChildNodes Then
                                        If childnode1.ChildNodes.Item(0).HasChildNodes Then
                                            For i As Integer = 0 To childnode1.ChildNodes.Item(0).ChildNodes.Count - 1
                                                ' Each recognised amount name has a fixed row from 0
                                                ' to 19. Names not in this list are ignored. If the
                                                ' same name appears twice, the later value
                                                ' overwrites the earlier one in the same cell.
                                                Select Case childnode1.ChildNodes.Item(0).ChildNodes(i).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' For example, a WDVFirstDay under Rate30 is written
                                                        ' to row 0, column 2. InnerText includes the text of
                                                        ' any nested elements, concatenated.
                                                        sprDPM_Sheet1.Cells(0, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "WDVFirstDayOfPrevYr"
                                                        sprDPM_Sheet1.Cells(1, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDPM_Sheet1.Cells(2, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDPM_Sheet1.Cells(3, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(4, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDPM_Sheet1.Cells(5, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDPM_Sheet1.Cells(6, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(7, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        sprDPM_Sheet1.Cells(8, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDPM_Sheet1.Cells(9, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDPM_Sheet1.Cells(10, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprOnLessThan180DayAdditions"
                                                        sprDPM_Sheet1.Cells(11, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprOnAssetLessThan180Days"
                                                        sprDPM_Sheet1.Cells(12, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDPM_Sheet1.Cells(13, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "DepDisAllowUs38_2"
                                                        sprDPM_Sheet1.Cells(14, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "NetAggregateDepreciation"
                                                        sprDPM_Sheet1.Cells(15, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "ProportionateAggDepreciation"
                                                        sprDPM_Sheet1.Cells(16, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDPM_Sheet1.Cells(17, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDPM_Sheet1.Cells(18, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
                                                    Case "WDVLastDay"
                                                        ' WDVLastDay fills row 19, the last row this import
                                                        ' writes. Rows beyond it are never changed here.
                                                        sprDPM_Sheet1.Cells(19, ValColumn).Text = (childnode1.ChildNodes.Item(0).ChildNodes(i).InnerText)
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

#End Region

End Class
