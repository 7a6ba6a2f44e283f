' Copies one business-and-profession schedule from a loaded XML return into the form, filling
' column 4 of sprSchBP_Sheet1 and five text boxes. The method finds the CorpScheduleBP element by
' XPath, using the prefix in strVar and the namespace manager. It then walks the element's
' children two or three levels deep. Each element name has the prefix removed and is matched
' against a fixed list, and each match writes its value to a set grid row or text box. Elements
' that match no case are skipped, and grid rows or text boxes with no matching element keep their
' earlier contents.
Imports System.Xml

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These five text boxes are filled from the SalaryExpDisallowPL, BonusExpDisallowPL,
    ''' CommissionExpDisallowPL, InterestExpDisallowPL and OthersExpDisallowPL elements, not from
    ''' grid rows.
    ''' </summary>
    Friend WithEvents txtBPOther As System.Windows.Forms.TextBox
    Friend WithEvents txtBPInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtBPCommission As System.Windows.Forms.TextBox
    Friend WithEvents txtBPBonus As System.Windows.Forms.TextBox
    Friend WithEvents txtBPSalary As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The caller must already have loaded XmlDoc and registered in nsmgr any namespace prefix that
    ''' strVar carries. Otherwise the XPath lookup either fails to match or throws for an undeclared
    ''' prefix.
    ''' </summary>
    Private Sub ImportITR4ScheduleBP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Every value goes into this one column; only the row changes from case to case.
        Dim intCol As Integer = 4
        ' The leading "//" searches the whole document at any depth, and only the first match is
        ' used. For example, with strVar "p:" the expression becomes //p:CorpScheduleBP, and "p"
        ' must be mapped in nsmgr.
        Dim mainNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "CorpScheduleBP", nsmgr)
        ' When the schedule is absent, the method writes nothing and the form's existing values
        ' stay as they were.
        If mainNode Is Nothing Then Return
        Dim childnode As XmlNode
        If mainNode.HasChildNodes Then
            ' Non-element children such as comments have names like "#comment", which match no
            ' case, so they are passed over.
            For i As Integer = 0 To mainNode.ChildNodes.Count - 1
                childnode = mainNode.ChildNodes(i)
                If childnode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar from the qualified name, so the
                    ' cases can compare bare local names. For example, "p:SpecBusinessInc" becomes
                    ' "SpecBusinessInc". If the document uses a different prefix from strVar, no
                    ' case matches and nothing is imported.
                    Select Case childnode.Name.Replace(strVar, "")
                        Case "BusinessIncOthThanSpec"
                            If childnode.HasChildNodes Then
                                For j As Integer = 0 To childnode.ChildNodes.Count - 1
                                    If childnode.ChildNodes(j) IsNot Nothing Then
                                        Select Case childnode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "NetPLFromSpecBus"
                                                ' Val reads the leading numeric part of the text and
                                                ' returns a Double. "1500abc" gives 1500, and text
                                                ' with no leading number gives 0, so bad or blank
                                                ' input becomes zero instead of raising an error.
                                                ' The row is fixed by the element name, not by
                                                ' document order; for example, this element lands in
                                                ' row 2 even though ProfBfrTaxPL fills row 1.
                                                sprSchBP_Sheet1.Cells(2, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "ProfBfrTaxPL"
                                                sprSchBP_Sheet1.Cells(1, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "NetProfLossSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(3, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "PLUs44sChapXIIG"
                                                sprSchBP_Sheet1.Cells(4, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "IncCredPL"
                                                ' IncCredPL is a group element whose children fill
                                                ' rows 6 to 9. Unlike the outer loops, this inner
                                                ' loop does not check each child for Nothing.
                                                If childnode.ChildNodes(j).HasChildNodes Then
                                                    For ii As Integer = 0 To childnode.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case childnode.ChildNodes(j).ChildNodes(ii).Name.Replace(strVar, "")
                                                            Case "FirmShareInc"
                                                                sprSchBP_Sheet1.Cells(6, intCol).Value = Val(childnode.ChildNodes(j).ChildNodes(ii).InnerText)
                                                            Case "AOPBOISharInc"
                                                                sprSchBP_Sheet1.Cells(7, intCol).Value = Val(childnode.ChildNodes(j).ChildNodes(ii).InnerText)
                                                            Case "OthExempInc"
                                                                sprSchBP_Sheet1.Cells(8, intCol).Value = Val(childnode.ChildNodes(j).ChildNodes(ii).InnerText)
                                                            Case "TotExempInc"
                                                                sprSchBP_Sheet1.Cells(9, intCol).Value = Val(childnode.ChildNodes(j).ChildNodes(ii).InnerText)
                                                        End Select
                                                    Next
                                                End If

                                            Case "BalancePLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(10, intCol).Value = Val(childnode.ChildNodes(j).InnerText)

                                            Case "ExpDebToPLOthHeads"
                                                sprSchBP_Sheet1.Cells(11, intCol).Value = Val(childnode.ChildNodes(j).InnerText)

                                            Case "ExpDebToPLExemptInc"
                                                sprSchBP_Sheet1.Cells(12, intCol).Value = Val(childnode.ChildNodes(j).InnerText)

                                            Case "TotExpDebPL"
                                                sprSchBP_Sheet1.Cells(13, intCol).Value = Val(childnode.ChildNodes(j).InnerText)

                                            Case "AdjustedPLOthThanSpecBus"
                                                ' From this row on, the number from Val is assigned
                                                ' to the cell's Text, so it is first converted to a
                                                ' string. For example, "2500.50" is stored as
                                                ' "2500.5".
                                                sprSchBP_Sheet1.Cells(14, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "Total33ABto35ABB"
                                                sprSchBP_Sheet1.Cells(15, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "DeemIncUs33AB"
                                                sprSchBP_Sheet1.Cells(16, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "DeemIncUs33ABA"
                                                sprSchBP_Sheet1.Cells(17, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "DeemIncUs35ABB"
                                                sprSchBP_Sheet1.Cells(18, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "OthItemDisallowUs28To44DA"
                                                sprSchBP_Sheet1.Cells(19, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "AnyOthIncNotInclInExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(20, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "SalaryExpDisallowPL"
                                                ' The text boxes also receive the converted number
                                                ' rather than the raw XML text, so "00120" shows as
                                                ' "120".
                                                txtBPSalary.Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "BonusExpDisallowPL"
                                                txtBPBonus.Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "CommissionExpDisallowPL"
                                                txtBPCommission.Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "InterestExpDisallowPL"
                                                txtBPInterest.Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "OthersExpDisallowPL"
                                                txtBPOther.Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "TotAfterAddToPLDeprOthSpecInc"
                                                ' Rows 21 to 25 continue the adjustment block. They
                                                ' follow the five text-box items in the case list,
                                                ' but they are still written in document order.
                                                sprSchBP_Sheet1.Cells(21, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "DeductUs32_1_iii"
                                                sprSchBP_Sheet1.Cells(22, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "AnyOthAmtAllDeduct"
                                                sprSchBP_Sheet1.Cells(23, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "TotDeductionAmts"
                                                sprSchBP_Sheet1.Cells(24, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "PLAftAdjDedBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(25, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "DeemedProfitBusUs"
                                                ' DeemedProfitBusUs is another group element. Its
                                                ' section children and their total fill rows 27 to
                                                ' 30.
                                                If childnode.ChildNodes(j).HasChildNodes Then
                                                    For ii As Integer = 0 To childnode.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case childnode.ChildNodes(j).ChildNodes(ii).Name.Replace(strVar, "")
                                                            Case "Section44AD"
                                                                sprSchBP_Sheet1.Cells(27, intCol).Text = Val(childnode.ChildNodes(j).ChildNodes(ii).InnerText)
                                                            Case "Section44ADA"
                                                                sprSchBP_Sheet1.Cells(28, intCol).Text = Val(childnode.ChildNodes(j).ChildNodes(ii).InnerText)
                                                            Case "Section44AE"
                                                                sprSchBP_Sheet1.Cells(29, intCol).Text = Val(childnode.ChildNodes(j).ChildNodes(ii).InnerText)
                                                            Case "TotDeemedProfitBusUs"
                                                                sprSchBP_Sheet1.Cells(30, intCol).Text = Val(childnode.ChildNodes(j).ChildNodes(ii).InnerText)
                                                        End Select
                                                    Next
                                                End If

                                            ' Rows 31 and 32 take the net figures that come after
                                            ' the deemed-profit group.
                                            Case "NetPLAftAdjBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(31, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                            Case "NetPLBusOthThanSpec7A7B7C"
                                                sprSchBP_Sheet1.Cells(32, intCol).Text = Val(childnode.ChildNodes(j).InnerText)

                                        End Select
                                    End If
                                Next
                            End If
                        ' The SpecBusinessInc block fills rows 34 to 37, using the same
                        ' child-matching pattern as the block above.
                        Case "SpecBusinessInc"
                            If childnode.HasChildNodes Then
                                For j As Integer = 0 To childnode.ChildNodes.Count - 1
                                    If childnode.ChildNodes(j) IsNot Nothing Then
                                        Select Case childnode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecBus"
                                                sprSchBP_Sheet1.Cells(34, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "AdditionUs28to44DA"
                                                sprSchBP_Sheet1.Cells(35, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "DeductUs28to44DA"
                                                sprSchBP_Sheet1.Cells(36, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "AdjustedPLFrmSpecuBus"
                                                sprSchBP_Sheet1.Cells(37, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' The IncSpecifiedBusiness block fills rows 39 to 44.
                        Case "IncSpecifiedBusiness"
                            If childnode.HasChildNodes Then
                                For j As Integer = 0 To childnode.ChildNodes.Count - 1
                                    If childnode.ChildNodes(j) IsNot Nothing Then
                                        Select Case childnode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(39, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "AddSec28to44DA"
                                                sprSchBP_Sheet1.Cells(40, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "DedSec28to44DAOTDedSec35AD"
                                                sprSchBP_Sheet1.Cells(41, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "ProfitLossSpecifiedBusiness"
                                                sprSchBP_Sheet1.Cells(42, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "DedSec35AD"
                                                sprSchBP_Sheet1.Cells(43, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "ProfitLossSpecifiedBusFinal"
                                                sprSchBP_Sheet1.Cells(44, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "DedUs35ADSubSec5Dtls"
                                                ' This case takes the first child's text as is,
                                                ' without Val, and writes it into row 44, the same
                                                ' row that ProfitLossSpecifiedBusFinal fills.
                                                ' Whichever of the two elements comes later in the
                                                ' document decides what row 44 shows. If this
                                                ' element has no child nodes, ChildNodes(0) returns
                                                ' Nothing and reading InnerText throws a
                                                ' NullReferenceException.
                                                sprSchBP_Sheet1.Cells(44, intCol).Text = childnode.ChildNodes(j).ChildNodes(0).InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        Case "IncChrgUnHdProftGain"
                            ' This is a leaf value read straight from the child. If it did contain
                            ' nested elements, InnerText would join their texts before Val parses
                            ' the result. For example, "12" and "34" would give 1234.
                            sprSchBP_Sheet1.Cells(46, intCol).Value = Val(childnode.InnerText)
                        ' Income chargeable under section 11(4) is split into two children that
                        ' fill rows 48 and 49. Any other child name under this element is ignored.
                        Case "IncChargbleUs11_4"
                            If childnode.HasChildNodes Then
                                For j As Integer = 0 To childnode.ChildNodes.Count - 1
                                    If childnode.ChildNodes(j) IsNot Nothing Then
                                        Select Case childnode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "IncFromBusUndertaking"
                                                sprSchBP_Sheet1.Cells(48, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                            Case "IncChargbleToTax"
                                                sprSchBP_Sheet1.Cells(49, intCol).Value = Val(childnode.ChildNodes(j).InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                    End Select
                End If
            Next
        End If
    End Sub
End Class
