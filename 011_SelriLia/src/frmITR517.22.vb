' Fills the business-and-profession schedule of the frmITR517 form from an XML return that has
' already been loaded. The one routine finds the CorpScheduleBP element through the shared XmlDoc,
' nsmgr and strVar fields, walks its children up to three levels deep and copies each element it
' recognises into a fixed cell. Most amounts go to column 5 of sprSchBP_Sheet1. A block of
' deemed-income items goes to sprBPSec_Sheet1, set-off figures go to sprBPSetOff_Sheet1 and one
' total goes to txtNetTotalFromBP. Repeated revenue entries are written row by row into
' sprBP1_Sheet1, and btnBP1_Click runs after each one. XmlDoc, nsmgr and strVar must be set before
' the call, because the routine only reads them.
Imports System.Xml
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports BL
Imports S = BL.Support
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports SelriLia.Support

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Element order in the XML matters only for the revenue grid. Every other element maps to one
    ''' fixed cell, so a repeated element overwrites the earlier value, and an element name that
    ''' matches no Case is ignored.
    ''' </summary>
    Private Sub ImportITR5ScheduleBP()
        ' With On Error Resume Next, any runtime error skips just the statement that raised it and
        ' the import carries on, so a partial fill shows no message and the caller cannot tell
        ' whether every value was copied.
        On Error Resume Next
        ' Every main-schedule amount below goes to column index 5 of sprSchBP_Sheet1, and the row
        ' number alone picks the line item. Moving rows or this column in the grid layout means
        ' changing the numbers here.
        Dim svCol As Integer = 5

        ' The leading "//" makes the search cover the whole document, and SelectSingleNode returns
        ' only the first match. strVar is put in front of the element name, so any prefix it holds
        ' must be known to nsmgr. If the query throws, the error is skipped, ele stays Nothing and
        ' the next line exits.
        Dim ele As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "CorpScheduleBP", nsmgr)
        ' When the section is missing, the grids keep whatever they already held, because nothing
        ' is cleared here.
        If ele Is Nothing Then Exit Sub
        If ele.HasChildNodes Then
            For Each chld0 As XmlNode In ele.ChildNodes
                ' This reads as (chld0 Is Nothing) = False, since Is and = have the same
                ' precedence and bind left to right, so the body runs only for a node that is not
                ' Nothing.
                If chld0 Is Nothing = False Then
                    ' Replace removes strVar from the qualified name so the Case labels can be
                    ' bare local names. It removes every occurrence, not only a leading one.
                    Select Case chld0.Name.Replace(strVar, "")
                        ' This branch fills rows 1 to 68 of the main grid. Rows 10, 25, 47 and 54
                        ' each sit just before a nested group and are not written by any Case.
                        Case "BusinessIncOthThanSpec"
                            If chld0.HasChildNodes Then
                                For Each chld1 As XmlNode In chld0.ChildNodes
                                    If chld1 Is Nothing = False Then
                                        Select Case chld1.Name.Replace(strVar, "")
                                            Case "ProfBfrTaxPL"
                                                ' Val reads the leading number of the text and stops
                                                ' at the first character it cannot parse. So "2500"
                                                ' gives 2500, "12.5abc" gives 12.5, and empty or
                                                ' non-numeric text gives 0. A thousands separator
                                                ' also stops it, so "1,500" becomes 1. The Double is
                                                ' then turned back into text for the cell.
                                                sprSchBP_Sheet1.Cells(1, svCol).Text = Val(chld1.InnerText)
                                            Case "NetPLFromSpecBus"
                                                sprSchBP_Sheet1.Cells(2, svCol).Text = Val(chld1.InnerText)

                                            Case "NetProfLossSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(3, svCol).Text = Val(chld1.InnerText)
                                            ' These child names also appear under
                                            ' ExpDebToPLOthHeadDtls. The parent Case decides the
                                            ' target, rows 4 to 8 here and rows 16 to 20 there, so
                                            ' the same child name lands in a different row
                                            ' depending on its parent.
                                            Case "IncRecCredPLOthHeadDtls"
                                                If chld1.HasChildNodes Then
                                                    For Each chld2 As XmlNode In chld1.ChildNodes
                                                        Select Case chld2.Name.Replace(strVar, "")
                                                            Case "Salary"
                                                                sprSchBP_Sheet1.Cells(4, svCol).Text = Val(chld2.InnerText)

                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(5, svCol).Text = Val(chld2.InnerText)

                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(6, svCol).Text = Val(chld2.InnerText)

                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(7, svCol).Text = Val(chld2.InnerText)
                                                            Case "UnderSec115BBF"
                                                                sprSchBP_Sheet1.Cells(8, svCol).Text = Val(chld2.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "PLUs44sChapXIIG"
                                                sprSchBP_Sheet1.Cells(9, svCol).Text = Val(chld1.InnerText)
                                            ' Most children here fill rows 11 to 14 of the main
                                            ' grid. Each OtherExmptIncDtls child instead becomes
                                            ' one line in the separate sprBP1_Sheet1 grid.
                                            Case "IncCredPL"
                                                If chld1.HasChildNodes Then
                                                    ' Cnt is the next row of sprBP1_Sheet1 to fill. It
                                                    ' is reset to 0 each time an IncCredPL element is
                                                    ' met, so a second such element would write over the
                                                    ' first one's rows.
                                                    Dim Cnt As Integer = 0
                                                    For Each chld2 As XmlNode In chld1.ChildNodes
                                                        Select Case chld2.Name.Replace(strVar, "")
                                                            Case "FirmShareInc"
                                                                sprSchBP_Sheet1.Cells(11, svCol).Text = Val(chld2.InnerText)

                                                            Case "AOPBOISharInc"
                                                                sprSchBP_Sheet1.Cells(12, svCol).Text = Val(chld2.InnerText)

                                                            ' Before a row is filled, the grid grows by one
                                                            ' whenever Cnt reaches its last row, which keeps one
                                                            ' blank row after the row being written. With
                                                            ' RowCount 1 and Cnt 0, 0 >= 0 adds a row (RowCount
                                                            ' 2) and row 0 is filled. Next, with Cnt 1, 1 >= 1
                                                            ' gives RowCount 3. The growth also happens for an
                                                            ' element with no children, which then does not
                                                            ' advance Cnt.
                                                            Case "OtherExmptIncDtls"
                                                                '---> OperatingRevenue Grid <---
                                                                If Cnt >= sprBP1_Sheet1.RowCount - 1 Then sprBP1_Sheet1.RowCount += 1
                                                                If chld2.HasChildNodes Then
                                                                    Dim swp As XmlNode = chld2
                                                                    For Each ele2 As XmlNode In swp.ChildNodes
                                                                        Select Case ele2.Name.Replace(strVar, "")
                                                                            Case "OperatingRevenueName"
                                                                                ' The name and the amount are stored as raw
                                                                                ' InnerText, not through Val, so the grid shows
                                                                                ' exactly what the XML held, including empty text or
                                                                                ' separators.
                                                                                sprBP1_Sheet1.Cells(Cnt, 0).Text = ele2.InnerText

                                                                            Case "OperatingRevenueAmt"
                                                                                sprBP1_Sheet1.Cells(Cnt, 1).Text = ele2.InnerText
                                                                        End Select
                                                                    Next
                                                                    ' The button handler is called directly with Nothing
                                                                    ' for both sender and event arguments. It runs once
                                                                    ' per imported row, after both cells of that row are
                                                                    ' set. An unhandled error raised inside it is
                                                                    ' absorbed by the On Error here, and Cnt still
                                                                    ' advances.
                                                                    btnBP1_Click(Nothing, Nothing)
                                                                    Cnt += 1
                                                                End If
                                                                '---> OperatingRevenue Grid <---
                                                            Case "OthExempInc"
                                                                ' OthExempInc and TotExempIncPL go to rows 13 and 14
                                                                ' of the main grid, not to sprBP1_Sheet1, even
                                                                ' though they share a parent with the revenue lines.
                                                                sprSchBP_Sheet1.Cells(13, svCol).Text = Val(chld2.InnerText)
                                                            Case "TotExempIncPL"
                                                                sprSchBP_Sheet1.Cells(14, svCol).Text = Val(chld2.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalancePLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(15, svCol).Text = Val(chld1.InnerText)
                                            Case "ExpDebToPLOthHeadDtls"
                                                If chld1.HasChildNodes Then
                                                    For Each chld2 As XmlNode In chld1.ChildNodes
                                                        Select Case chld2.Name.Replace(strVar, "")
                                                            Case "Salary"
                                                                sprSchBP_Sheet1.Cells(16, svCol).Text = Val(chld2.InnerText)

                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(17, svCol).Text = Val(chld2.InnerText)

                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(18, svCol).Text = Val(chld2.InnerText)

                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(19, svCol).Text = Val(chld2.InnerText)
                                                            Case "UnderSec115BBF"
                                                                sprSchBP_Sheet1.Cells(20, svCol).Text = Val(chld2.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "ExpDebToPLExemptInc"
                                                sprSchBP_Sheet1.Cells(21, svCol).Text = Val(chld1.InnerText)
                                            Case "TotExpDebPL"
                                                sprSchBP_Sheet1.Cells(22, svCol).Text = Val(chld1.InnerText)
                                            Case "AdjustedPLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(23, svCol).Text = Val(chld1.InnerText)
                                            Case "DepreciationDebPLCosAct"
                                                sprSchBP_Sheet1.Cells(24, svCol).Text = Val(chld1.InnerText)

                                            Case "DepreciationAllowITAct32"
                                                If chld1.HasChildNodes Then
                                                    For Each chld2 As XmlNode In chld1.ChildNodes
                                                        Select Case chld2.Name.Replace(strVar, "")
                                                            ' The row order differs from the name order: row 26
                                                            ' takes DepreciationAllowUs32_1_ii and row 27 takes
                                                            ' DepreciationAllowUs32_1_i. Reordering these Cases
                                                            ' by name would misplace the values.
                                                            Case "DepreciationAllowUs32_1_ii"
                                                                sprSchBP_Sheet1.Cells(26, svCol).Text = Val(chld2.InnerText)
                                                            Case "DepreciationAllowUs32_1_i"
                                                                sprSchBP_Sheet1.Cells(27, svCol).Text = Val(chld2.InnerText)
                                                            ' Totals such as this one are copied from the XML as
                                                            ' given and are not recomputed from their parts. A
                                                            ' total in the grid therefore matches its parts only
                                                            ' if the file's figures do.
                                                            Case "TotDeprAllowITAct"
                                                                sprSchBP_Sheet1.Cells(28, svCol).Text = Val(chld2.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "AdjustPLAfterDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(29, svCol).Text = Val(chld1.InnerText)
                                            Case "AmtDebPLDisallowUs36"
                                                sprSchBP_Sheet1.Cells(30, svCol).Text = Val(chld1.InnerText)
                                            Case "AmtDebPLDisallowUs37"
                                                sprSchBP_Sheet1.Cells(31, svCol).Text = Val(chld1.InnerText)
                                            Case "AmtDebPLDisallowUs40"
                                                sprSchBP_Sheet1.Cells(32, svCol).Text = Val(chld1.InnerText)
                                            Case "AmtDebPLDisallowUs40A"
                                                sprSchBP_Sheet1.Cells(33, svCol).Text = Val(chld1.InnerText)
                                            Case "AmtDebPLDisallowUs43B"
                                                sprSchBP_Sheet1.Cells(34, svCol).Text = Val(chld1.InnerText)
                                            Case "InterestDisAllowUs23SMEAct"
                                                sprSchBP_Sheet1.Cells(35, svCol).Text = Val(chld1.InnerText)
                                            Case "DeemIncUs41"
                                                sprSchBP_Sheet1.Cells(36, svCol).Text = Val(chld1.InnerText)
                                            Case "DeemIncUs3380HHD80IA"
                                                sprSchBP_Sheet1.Cells(37, svCol).Text = Val(chld1.InnerText)
                                            ' Twelve deemed-income items, DeemIncUs32AC through
                                            ' DeemIncUs80IA, go to rows 0 to 11 of column 1 in
                                            ' sprBPSec_Sheet1 instead of the main grid.
                                            ' DeemIncUs3380HHD80IA before them and DeemIncUs43CA
                                            ' after them stay in the main grid, at rows 37 and 38.
                                            Case "DeemIncUs32AC"
                                                sprBPSec_Sheet1.Cells(0, 1).Text = Val(chld1.InnerText)
                                            Case "DeemIncUs32AD"
                                                sprBPSec_Sheet1.Cells(1, 1).Text = Val(chld1.InnerText)
                                            Case "DeemIncUs33AB"
                                                sprBPSec_Sheet1.Cells(2, 1).Text = Val(chld1.InnerText)
                                            Case "DeemIncUs33ABA"
                                                sprBPSec_Sheet1.Cells(3, 1).Text = Val(chld1.InnerText)
                                            Case "DeemIncUs35ABA"
                                                sprBPSec_Sheet1.Cells(4, 1).Text = Val(chld1.InnerText)
                                            Case "DeemIncUs35ABB"
                                                sprBPSec_Sheet1.Cells(5, 1).Text = Val(chld1.InnerText)
                                            Case "DeemIncUs35AC"
                                                sprBPSec_Sheet1.Cells(6, 1).Text = Val(chld1.InnerText)
                                            Case "DeemIncUs40A3A"
                                                sprBPSec_Sheet1.Cells(7, 1).Text = Val(chld1.InnerText)
                                            Case "DeemIncUs33AC"
                                                sprBPSec_Sheet1.Cells(8, 1).Text = Val(chld1.InnerText)
                                            Case "DeemIncUs72A"
                                                sprBPSec_Sheet1.Cells(9, 1).Text = Val(chld1.InnerText)
                                            Case "DeemIncUs80HHD"
                                                sprBPSec_Sheet1.Cells(10, 1).Text = Val(chld1.InnerText)
                                            Case "DeemIncUs80IA"
                                                sprBPSec_Sheet1.Cells(11, 1).Text = Val(chld1.InnerText)

                                            Case "DeemIncUs43CA"
                                                sprSchBP_Sheet1.Cells(38, svCol).Text = Val(chld1.InnerText)

                                            Case "OthItemDisallowUs28To44DA"
                                                sprSchBP_Sheet1.Cells(39, svCol).Text = Val(chld1.InnerText)

                                            Case "AnyOthIncNotInclInExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(40, svCol).Text = Val(chld1.InnerText)

                                            Case "TotAfterAddToPLDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(41, svCol).Text = Val(chld1.InnerText)

                                            Case "DeductUs32_1_iii"
                                                sprSchBP_Sheet1.Cells(42, svCol).Text = Val(chld1.InnerText)

                                            Case "DeductUs32AD"
                                                sprSchBP_Sheet1.Cells(43, svCol).Text = Val(chld1.InnerText)

                                            Case "DebPLUs35ExcessAmt"
                                                sprSchBP_Sheet1.Cells(44, svCol).Text = Val(chld1.InnerText)

                                            Case "AmtDisallUs40NowAllow"
                                                sprSchBP_Sheet1.Cells(45, svCol).Text = Val(chld1.InnerText)

                                            Case "AmtDisallUs43BNowAllow"
                                                sprSchBP_Sheet1.Cells(46, svCol).Text = Val(chld1.InnerText)

                                            Case "DeductUs35AC"
                                                If chld1.HasChildNodes Then
                                                    For Each chld2 As XmlNode In chld1.ChildNodes
                                                        Select Case chld2.Name.Replace(strVar, "")
                                                            Case "DebPL35ACAmt"
                                                                sprSchBP_Sheet1.Cells(48, svCol).Text = Val(chld2.InnerText)

                                                            Case "AmtAllowUs35ACt"
                                                                sprSchBP_Sheet1.Cells(49, svCol).Text = Val(chld2.InnerText)

                                                            Case "ExcessAmtDeduct35AC"
                                                                sprSchBP_Sheet1.Cells(50, svCol).Text = Val(chld2.InnerText)

                                                        End Select
                                                    Next
                                                End If
                                            Case "AnyOthAmtAllDeduct"
                                                sprSchBP_Sheet1.Cells(51, svCol).Text = Val(chld1.InnerText)

                                            Case "TotDeductionAmts"
                                                sprSchBP_Sheet1.Cells(52, svCol).Text = Val(chld1.InnerText)

                                            Case "PLAftAdjDedBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(53, svCol).Text = Val(chld1.InnerText)
                                            ' The eleven section children fill rows 55 to 65, and
                                            ' TotDeemedProfitBusUs takes row 66. Row 54, just
                                            ' above, is not written.
                                            Case "DeemedProfitBusUs"
                                                If chld1.HasChildNodes Then
                                                    For Each chld2 As XmlNode In chld1.ChildNodes
                                                        Select Case chld2.Name.Replace(strVar, "")
                                                            Case "Section44AD"
                                                                sprSchBP_Sheet1.Cells(55, svCol).Text = Val(chld2.InnerText)

                                                            Case "Section44ADA"
                                                                sprSchBP_Sheet1.Cells(56, svCol).Text = Val(chld2.InnerText)

                                                            Case "Section44AE"
                                                                sprSchBP_Sheet1.Cells(57, svCol).Text = Val(chld2.InnerText)

                                                            Case "Section44B"
                                                                sprSchBP_Sheet1.Cells(58, svCol).Text = Val(chld2.InnerText)

                                                            Case "Section44BB"
                                                                sprSchBP_Sheet1.Cells(59, svCol).Text = Val(chld2.InnerText)

                                                            Case "Section44BBA"
                                                                sprSchBP_Sheet1.Cells(60, svCol).Text = Val(chld2.InnerText)

                                                            Case "Section44BBB"
                                                                sprSchBP_Sheet1.Cells(61, svCol).Text = Val(chld2.InnerText)

                                                            Case "Section44D"
                                                                sprSchBP_Sheet1.Cells(62, svCol).Text = Val(chld2.InnerText)

                                                            Case "Section44DA"
                                                                sprSchBP_Sheet1.Cells(63, svCol).Text = Val(chld2.InnerText)

                                                            Case "Section44DB"
                                                                sprSchBP_Sheet1.Cells(64, svCol).Text = Val(chld2.InnerText)

                                                            Case "FirstSchTAct"
                                                                sprSchBP_Sheet1.Cells(65, svCol).Text = Val(chld2.InnerText)

                                                            Case "TotDeemedProfitBusUs"
                                                                sprSchBP_Sheet1.Cells(66, svCol).Text = Val(chld2.InnerText)

                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 67 and 68 close the first branch. The next
                                            ' branch starts at row 70, so row 69 is not written.
                                            Case "NetPLAftAdjBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(67, svCol).Text = Val(chld1.InnerText)

                                            Case "NetPLBusOthThanSpec7A7B7C"
                                                sprSchBP_Sheet1.Cells(68, svCol).Text = Val(chld1.InnerText)

                                        End Select
                                    End If
                                Next
                            End If
                        ' This section's four figures go to rows 70 to 73 of column 5. Elements
                        ' are matched by name only, so their order in the file does not change
                        ' where they land.
                        Case "SpecBusinessInc"
                            If chld0.HasChildNodes Then
                                For Each chld1 As XmlNode In chld0.ChildNodes
                                    If chld1 Is Nothing = False Then
                                        Select Case chld1.Name.Replace(strVar, "")

                                            Case "NetPLFrmSpecBus"
                                                sprSchBP_Sheet1.Cells(70, svCol).Text = Val(chld1.InnerText)

                                            Case "AdditionUs28to44DA"
                                                sprSchBP_Sheet1.Cells(71, svCol).Text = Val(chld1.InnerText)

                                            Case "DeductUs28to44DA"
                                                sprSchBP_Sheet1.Cells(72, svCol).Text = Val(chld1.InnerText)

                                            Case "AdjustedPLFrmSpecuBus"
                                                sprSchBP_Sheet1.Cells(73, svCol).Text = Val(chld1.InnerText)

                                        End Select

                                    End If
                                Next
                            End If
                        ' This section takes rows 75 to 80. Row 74, between it and the previous
                        ' section, is not written.
                        Case "IncSpecifiedBusiness"
                            If chld0.HasChildNodes Then
                                For Each chld1 As XmlNode In chld0.ChildNodes
                                    If chld1 Is Nothing = False Then
                                        Select Case chld1.Name.Replace(strVar, "")

                                            Case "NetPLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(75, svCol).Text = Val(chld1.InnerText)

                                            Case "AddSec28to44DA"
                                                sprSchBP_Sheet1.Cells(76, svCol).Text = Val(chld1.InnerText)

                                            Case "DedSec28to44DAOTDedSec35AD"
                                                sprSchBP_Sheet1.Cells(77, svCol).Text = Val(chld1.InnerText)

                                            Case "ProfitLossSpecifiedBusiness"
                                                sprSchBP_Sheet1.Cells(78, svCol).Text = Val(chld1.InnerText)

                                            Case "DedSec35AD"
                                                sprSchBP_Sheet1.Cells(79, svCol).Text = Val(chld1.InnerText)

                                            Case "ProfitLossSpecifiedBusFinal"
                                                sprSchBP_Sheet1.Cells(80, svCol).Text = Val(chld1.InnerText)

                                        End Select

                                    End If
                                Next
                            End If

                        ' This element is read as a whole, and Val of its InnerText goes straight
                        ' into the text box. If it had child elements, InnerText would join their
                        ' texts and Val would keep only the leading number.
                        Case "IncChrgUnHdProftGain"
                            txtNetTotalFromBP.Text = Val(chld0.InnerText)
                        ' Set-off figures go to sprBPSetOff_Sheet1. Column 2 takes the
                        ' current-year income, column 3 the loss set off and column 4 the income
                        ' after set-off. Row 4 holds the speculative figures and row 5 the
                        ' specified ones. Rows 6 and 7 use column 4 only.
                        Case "BusSetoffCurrYr"
                            If chld0.HasChildNodes Then
                                For Each chld1 As XmlNode In chld0.ChildNodes
                                    If chld1 Is Nothing = False Then
                                        Select Case chld1.Name.Replace(strVar, "")
                                            Case "LossSetOffOnBusLoss"
                                                ' This cell takes the raw InnerText without Val.
                                                ' Empty text therefore leaves it blank rather than
                                                ' showing 0, and a value such as "1,500" is kept
                                                ' whole instead of becoming 1.
                                                sprBPSetOff_Sheet1.Cells(3, 3).Text = chld1.InnerText
                                            Case "SpeculativeInc"
                                                If chld1.HasChildNodes Then
                                                    For Each chld2 As XmlNode In chld1.ChildNodes
                                                        Select Case chld2.Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(4, 2).Text = Val(chld2.InnerText)
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(4, 3).Text = Val(chld2.InnerText)
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(4, 4).Text = Val(chld2.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' These are the same three child names as the
                                            ' speculative group, written one row lower, to row 5.
                                            Case "SpecifiedInc"
                                                If chld1.HasChildNodes Then
                                                    For Each chld2 As XmlNode In chld1.ChildNodes
                                                        Select Case chld2.Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(5, 2).Text = Val(chld2.InnerText)
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(5, 3).Text = Val(chld2.InnerText)
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(5, 4).Text = Val(chld2.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' Both totals are copied as given into column 4 only.
                                            ' Columns 2 and 3 of rows 6 and 7 are not touched by
                                            ' this routine.
                                            Case "TotLossSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(6, 4).Text = Val(chld1.InnerText)
                                            Case "LossRemainSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(7, 4).Text = Val(chld1.InnerText)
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
