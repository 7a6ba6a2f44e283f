' Loads the ScheduleDPM section of an XML document already held by the form into the sprDPM_Sheet1
' grid. It uses the form's XmlDoc, nsmgr and strVar, so the document and namespace manager must be
' ready before ImportScheduleDPM runs. Element names are compared after strVar is stripped from
' them. Each rate block under PlantMachinery picks a grid column, and each named amount inside
' that block picks a row. Values pass through Val, so text that is not a number is written as 0.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Xml
Imports System.Reflection.Assembly

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Private Sub ImportScheduleDPM()
        ' A statement that fails is skipped and the next one runs. A malformed node or a failed
        ' cell write leaves that cell as it was, and the import carries on instead of raising an
        ' error to the caller.
        On Error Resume Next

        Dim xmlnode As XmlNode
        Dim NodeCnt As Integer

        ' strVar is put in front of the element name so the XPath uses the prefix registered in
        ' nsmgr. Only the first ScheduleDPM found in the document is used.
        xmlnode = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleDPM", nsmgr)

        NodeCnt = 0

        ' With no ScheduleDPM section, the grid is left exactly as it was.
        If xmlnode Is Nothing Then
            Exit Sub
        End If

        Dim count As Integer
        count = 0

        If xmlnode.HasChildNodes Then
            Dim xNode3 As XmlNode
            For k = 0 To xmlnode.ChildNodes.Count - 1
                xNode3 = xmlnode.ChildNodes(k)
                If Not xNode3 Is Nothing Then
                    ' Stripping strVar from the qualified name lets the cases use bare local
                    ' names. Children other than PlantMachinery are ignored.
                    Select Case xNode3.Name.Replace(strVar, "")
                        Case "PlantMachinery"
                            If xNode3.HasChildNodes Then
                                For i = 0 To xNode3.ChildNodes.Count - 1

                                    Dim xNode4 As XmlNode = xNode3.ChildNodes(i)
                                    ' cnt is the grid column for this rate block: Rate15 gives 1,
                                    ' Rate30 gives 2 and Rate40 gives 3. Any other element name
                                    ' keeps 0, so its values are written into column 0.
                                    Dim cnt As Integer = 0
                                    Select Case xNode4.Name.Replace(strVar, "")
                                        Case "Rate15"
                                            cnt = 1
                                        Case "Rate30"
                                            cnt = 2
                                        Case "Rate40"
                                            cnt = 3
                                    End Select

                                    If xNode4.HasChildNodes Then
                                        ' Only the first child of each rate block is read. Its
                                        ' children are the individual amounts, and any later
                                        ' siblings of that first child are ignored.
                                        If xNode4.ChildNodes(0).HasChildNodes Then
                                            For j = 0 To xNode4.ChildNodes(0).ChildNodes.Count - 1

                                                Select Case xNode4.ChildNodes(0).ChildNodes(j).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Each amount goes to a fixed row, and row 1 is
                                                        ' never written here. Val reads the leading number,
                                                        ' so an InnerText of "2500.75" becomes 2500.75, and
                                                        ' empty or non-numeric text becomes 0. The resulting
                                                        ' Double is converted to text implicitly because
                                                        ' Option Strict is Off.
                                                        sprDPM_Sheet1.Cells(0, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDPM_Sheet1.Cells(2, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDPM_Sheet1.Cells(3, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(4, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDPM_Sheet1.Cells(5, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDPM_Sheet1.Cells(6, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(7, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        sprDPM_Sheet1.Cells(8, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDPM_Sheet1.Cells(9, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDPM_Sheet1.Cells(10, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDPM_Sheet1.Cells(11, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "AddlnDeprOnLessThan180DayAdditions"
                                                        sprDPM_Sheet1.Cells(12, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDPM_Sheet1.Cells(13, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "DepDisAllowUs38_2"
                                                        sprDPM_Sheet1.Cells(14, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "NetAggregateDepreciation"
                                                        sprDPM_Sheet1.Cells(15, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "ProportionateAggDepreciation"
                                                        sprDPM_Sheet1.Cells(16, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDPM_Sheet1.Cells(17, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDPM_Sheet1.Cells(18, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                    Case "WDVLastDay"
                                                        ' WDVLastDay fills row 19, the highest row this
                                                        ' method writes. Element names not listed in this
                                                        ' Select leave their rows unchanged.
                                                        sprDPM_Sheet1.Cells(19, cnt).Text = Val(xNode4.ChildNodes(0).ChildNodes(j).InnerText)
                                                End Select
                                            Next j
                                        End If
                                    End If
                                Next i
                            End If
                    End Select
                End If
            Next k
        End If

    End Sub

End Class
