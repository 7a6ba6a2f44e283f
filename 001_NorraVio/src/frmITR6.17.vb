' Loads the business-income schedule of an XML return document into this form. It fills the main
' grid sprSchBP_Sheet1, the side grids sprBPSec_Sheet1, sprBP1_Sheet1 and sprBPSetOff_Sheet1, and
' several text boxes. ImportITR6ScheduleBP finds the schedule element by XPath and walks several
' levels of its children, using each element's name with the prefix removed to pick a fixed cell
' or control for its value. Most leaves pass through Val, while a few are copied as raw text. When
' filling is done it calls btnBP1_Click and sprSchBP_Change directly, so those handlers run
' against the newly imported values.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Data.OleDb
Imports NorraVio.ClsGeneral

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Walks the schedule element named strVar &amp; RootNodeName and writes each recognised value
    ''' to the form. XmlDoc and nsmgr are only read here, never reassigned. nsmgr must map the
    ''' prefix carried in strVar for the XPath to resolve. If the lookup raises an error, On Error
    ''' Resume Next moves on with RootNode still Nothing, and the next check leaves. Elements whose
    ''' names match no Case are skipped silently, as are comment and text nodes such as "#text", so
    ''' extra tags do not stop the import.
    ''' </summary>
    Private Sub ImportITR6ScheduleBP(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' Every runtime error from here to End Sub is ignored and execution resumes at the next
        ' statement. A bad cell index or a missing control therefore leaves that one target
        ' unchanged and the import carries on. Unhandled errors raised inside the two handlers
        ' called at the end are swallowed the same way.
        On Error Resume Next

        ' Every value bound for sprSchBP_Sheet1 goes into column index 5; only the row changes
        ' from tag to tag, so moving the data to another column means changing just this value.
        Dim intcol As Integer = 5
        ' Next row of sprBP1_Sheet1 for the exempt-income detail entries; it is reset to 0 at each
        ' IncCredPL element and advanced once per filled entry.
        Dim intRow As Integer
        ' The leading "//" searches the whole document, so the first element with this prefixed
        ' name anywhere in it is used, whatever its depth.
        Dim RootNode As Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' Without the schedule element nothing is written and the two handlers at the end are not
        ' called either, so the form keeps whatever it showed before.
        If RootNode Is Nothing Then Exit Sub

        If RootNode.HasChildNodes Then
            Dim inode As Xml.XmlNode

            ' Only direct children of the schedule element are examined here; each is one section
            ' (general business, speculative, specified business, the chargeable total and the
            ' set-off block), dispatched by the Select below.
            For i As Integer = 0 To RootNode.ChildNodes.Count - 1


                inode = RootNode.ChildNodes(i)

                If inode Is Nothing Then Continue For
                ' Replace strips every occurrence of strVar from the qualified name, so with a
                ' prefix "p:" the name "p:SpecBusinessInc" is compared as "SpecBusinessInc"; the
                ' same stripping is repeated at every nested level below.
                Select Case inode.Name.Replace(strVar, "")
                    ' Children of this section go to column intcol of sprSchBP_Sheet1. The
                    ' exceptions are the exempt-income entries, twelve of the deemed-income items
                    ' and the five disallowed payments, which go to other grids or text boxes.
                    Case "BusinessIncOthThanSpec"
                        'Business income other than speculative, specified and income from exercise of Options

                        If inode.HasChildNodes Then
                            ' Each child here maps to a single row or control, so children may
                            ' arrive in any order; a name that appears twice leaves the last value
                            ' in its cell.
                            For L As Integer = 0 To inode.ChildNodes.Count - 1
                                If inode.ChildNodes(L) Is Nothing Then Continue For
                                Select Case inode.ChildNodes(L).Name.Replace(strVar, "")

                                    ' Val reads the leading number and ignores the rest: "2500.75"
                                    ' gives 2500.75 and "-300" gives -300. An empty or non-numeric
                                    ' text gives 0, which is written as a real zero rather than
                                    ' left blank.
                                    Case "ProfBfrTaxPL"
                                        'Profit before tax as per profit and loss account
                                        sprSchBP_Sheet1.Cells(1, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "NetPLFromSpecBus"
                                        sprSchBP_Sheet1.Cells(2, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "NetProfLossSpecifiedBus"
                                        sprSchBP_Sheet1.Cells(3, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    ' This group holds its own children; each known child fills
                                    ' one of rows 4 to 8, and the group's own InnerText is not
                                    ' written anywhere.
                                    Case "IncRecCredPLOthHeadDtls"
                                        If inode.ChildNodes(L).HasChildNodes Then
                                            For J As Integer = 0 To inode.ChildNodes(L).ChildNodes.Count - 1
                                                Select Case inode.ChildNodes(L).ChildNodes(J).Name.Replace(strVar, "")
                                                    Case "HouseProperty"
                                                        'Income from house property
                                                        sprSchBP_Sheet1.Cells(4, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "CapitalGains"
                                                        'Capital gains
                                                        sprSchBP_Sheet1.Cells(5, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "OtherSources"
                                                        'Other sources
                                                        sprSchBP_Sheet1.Cells(6, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "UnderSec115BBF"
                                                        'Income under section 115BBF
                                                        sprSchBP_Sheet1.Cells(7, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "UnderSec115BBG"
                                                        sprSchBP_Sheet1.Cells(8, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                End Select
                                            Next
                                        End If
                                    Case "PLUs44sChapXIIGUs115B"
                                        sprSchBP_Sheet1.Cells(9, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "PLUs44sChapXIIGOther"
                                        sprSchBP_Sheet1.Cells(10, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "IncCredPL"
                                        ' Resetting intRow here means a second IncCredPL element
                                        ' writes its exempt-income entries over the first ones,
                                        ' starting again at row 0 of sprBP1_Sheet1.
                                        intRow = 0
                                        If inode.ChildNodes(L).HasChildNodes Then
                                            For j As Integer = 0 To inode.ChildNodes(L).ChildNodes.Count - 1
                                                Select Case inode.ChildNodes(L).ChildNodes(j).Name.Replace(strVar, "")
                                                    Case "FirmShareInc"
                                                        sprSchBP_Sheet1.Cells(12, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(j).InnerText)
                                                    Case "AOPBOISharInc"
                                                        sprSchBP_Sheet1.Cells(13, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(j).InnerText)
                                                    ' Each OtherExmptIncDtls element is one entry of a
                                                    ' repeating list and fills one row of sprBP1_Sheet1:
                                                    ' the name in column 0 and the amount in column 1.
                                                    Case "OtherExmptIncDtls"
                                                        If inode.ChildNodes(L).ChildNodes(j).HasChildNodes Then
                                                            Dim exemptNode As Xml.XmlNode = inode.ChildNodes(L).ChildNodes(j)
                                                            ' A row is added only when the sheet has no row at
                                                            ' index intRow yet. With RowCount 1, the first entry
                                                            ' reuses row 0. For the second, intRow is 1 and
                                                            ' RowCount 1 is not greater, so RowCount becomes 2
                                                            ' and row 1 is filled. Rows already present beyond
                                                            ' the last entry are neither cleared nor removed.
                                                            If Not sprBP1_Sheet1.RowCount > intRow Then
                                                                sprBP1_Sheet1.RowCount += 1
                                                            End If
                                                            ' The name goes in as Text unchanged, while the
                                                            ' amount passes through Val. A missing amount child
                                                            ' leaves column 1 as it was, but an empty one writes
                                                            ' 0.
                                                            For K As Integer = 0 To exemptNode.ChildNodes.Count - 1
                                                                Select Case exemptNode.ChildNodes(K).Name.Replace(strVar, "")
                                                                    Case "OperatingRevenueName"
                                                                        sprBP1_Sheet1.Cells(intRow, 0).Text = exemptNode.ChildNodes(K).InnerText
                                                                    Case "OperatingRevenueAmt"
                                                                        sprBP1_Sheet1.Cells(intRow, 1).Value = Val(exemptNode.ChildNodes(K).InnerText)
                                                                End Select
                                                            Next
                                                            ' Advanced only for entries that had children, so an
                                                            ' empty OtherExmptIncDtls element takes no row and
                                                            ' the next entry fills the same index.
                                                            intRow += 1
                                                        End If
                                                    Case "OthExempInc"
                                                        'Exempted income Amt
                                                        sprSchBP_Sheet1.Cells(14, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(j).InnerText)
                                                    Case "TotExempInc"
                                                        'Total exempted income
                                                        sprSchBP_Sheet1.Cells(15, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(j).InnerText)
                                                End Select
                                            Next
                                        End If

                                    Case "BalancePLOthThanSpecBus"
                                        sprSchBP_Sheet1.Cells(16, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    ' Same five sub-items as IncRecCredPLOthHeadDtls, but these go
                                    ' to rows 17 to 21, so the shared child names are told apart
                                    ' only by the parent they sit under.
                                    Case "ExpDebToPLOthHeadDtls"
                                        If inode.ChildNodes(L).HasChildNodes Then
                                            For j As Integer = 0 To inode.ChildNodes(L).ChildNodes.Count - 1
                                                Select Case inode.ChildNodes(L).ChildNodes(j).Name.Replace(strVar, "")
                                                    Case "HouseProperty"
                                                        sprSchBP_Sheet1.Cells(17, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(j).InnerText)

                                                    Case "CapitalGains"
                                                        sprSchBP_Sheet1.Cells(18, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(j).InnerText)


                                                    Case "OtherSources"
                                                        sprSchBP_Sheet1.Cells(19, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(j).InnerText)

                                                    Case "UnderSec115BBF"
                                                        sprSchBP_Sheet1.Cells(20, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(j).InnerText)
                                                    Case "UnderSec115BBG"
                                                        sprSchBP_Sheet1.Cells(21, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(j).InnerText)

                                                End Select
                                            Next
                                        End If

                                    Case "ExpDebToPLExemptInc"
                                        sprSchBP_Sheet1.Cells(22, intcol).Value = Val(inode.ChildNodes(L).InnerText)

                                    Case "TotExpDebPL"
                                        sprSchBP_Sheet1.Cells(23, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "AdjustedPLOthThanSpecBus"
                                        sprSchBP_Sheet1.Cells(24, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "DepreciationDebPLCosAct"
                                        'Depreciation as per books of account
                                        sprSchBP_Sheet1.Cells(25, intcol).Value = Val(inode.ChildNodes(L).InnerText)

                                    ' The three allowances under this group fill rows 27 to 29;
                                    ' the group element itself writes nothing.
                                    Case "DepreciationAllowITAct32"
                                        If inode.ChildNodes(L).HasChildNodes Then
                                            For J As Integer = 0 To inode.ChildNodes(L).ChildNodes.Count - 1
                                                Select Case inode.ChildNodes(L).ChildNodes(J).Name.Replace(strVar, "")
                                                    Case "DepreciationAllowUs32_1_ii"
                                                        sprSchBP_Sheet1.Cells(27, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "DepreciationAllowUs32_1_i"
                                                        sprSchBP_Sheet1.Cells(28, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "TotDeprAllowITAct"
                                                        sprSchBP_Sheet1.Cells(29, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                End Select
                                            Next
                                        End If
                                    Case "AdjustPLAfterDeprOthSpecInc"
                                        sprSchBP_Sheet1.Cells(30, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "AmtDebPLDisallowUs36"
                                        sprSchBP_Sheet1.Cells(31, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "AmtDebPLDisallowUs37"
                                        sprSchBP_Sheet1.Cells(32, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "AmtDebPLDisallowUs40"
                                        sprSchBP_Sheet1.Cells(33, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "AmtDebPLDisallowUs40A"
                                        sprSchBP_Sheet1.Cells(34, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "AmtDebPLDisallowUs43B"
                                        sprSchBP_Sheet1.Cells(35, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "InterestDisAllowUs23SMEAct"
                                        sprSchBP_Sheet1.Cells(36, intcol).Value = Val(inode.ChildNodes(L).InnerText)

                                    ' From here most deemed-income items fill rows 37 to 41 of the
                                    ' main grid, but the DeemIncUs32AC to DeemIncUs80IA items go
                                    ' to rows 0 to 11, column 1, of sprBPSec_Sheet1 instead.
                                    Case "DeemIncUs41"
                                        'Any deemed income under section 41
                                        sprSchBP_Sheet1.Cells(37, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeemIncUs3380HHD80IA"
                                        sprSchBP_Sheet1.Cells(38, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    ' Val returns a Double, and Option Strict Off lets it go into
                                    ' the Text property as its string form, so "1500" stays
                                    ' "1500", "1500abc" becomes "1500" and a blank becomes "0".
                                    Case "DeemIncUs32AC"
                                        'a.	Section 32AC
                                        sprBPSec_Sheet1.Cells(0, 1).Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeemIncUs32AD"
                                        'Section 32AD
                                        sprBPSec_Sheet1.Cells(1, 1).Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeemIncUs33AB"
                                        sprBPSec_Sheet1.Cells(2, 1).Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeemIncUs33ABA"
                                        sprBPSec_Sheet1.Cells(3, 1).Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeemIncUs35ABA"
                                        sprBPSec_Sheet1.Cells(4, 1).Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeemIncUs35ABB"
                                        sprBPSec_Sheet1.Cells(5, 1).Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeemIncUs35AC"
                                        sprBPSec_Sheet1.Cells(6, 1).Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeemIncUs40A3A"
                                        sprBPSec_Sheet1.Cells(7, 1).Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeemIncUs33AC"
                                        sprBPSec_Sheet1.Cells(8, 1).Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeemIncUs72A"
                                        sprBPSec_Sheet1.Cells(9, 1).Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeemIncUs80HHD"
                                        sprBPSec_Sheet1.Cells(10, 1).Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeemIncUs80IA"
                                        sprBPSec_Sheet1.Cells(11, 1).Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeemIncUs43CA"
                                        sprSchBP_Sheet1.Cells(39, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "OthItemDisallowUs28To44DA"
                                        sprSchBP_Sheet1.Cells(40, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "AnyOthIncNotInclInExpDisallowPL"
                                        sprSchBP_Sheet1.Cells(41, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    ' The five disallowed-payment amounts go to text boxes rather
                                    ' than grid cells, each as the string form of Val's result, so
                                    ' a missing element leaves its box untouched.
                                    Case "SalaryExpDisallowPL"
                                        'i. Salary to partners
                                        txtBPSalary.Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "BonusExpDisallowPL"
                                        'iii. Bonus or Commission paid
                                        txtBPBonus.Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "CommissionExpDisallowPL"
                                        'iv. Commission paid
                                        txtBPCommission.Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "InterestExpDisallowPL"
                                        'ii.	Interest paid
                                        txtBPInterest.Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "OthersExpDisallowPL"
                                        'v.	Others
                                        txtBPOther.Text = Val(inode.ChildNodes(L).InnerText)
                                    Case "IncProfDecLossAccICDSAdj"
                                        'Increase in profit or decrease in loss on account of ICDS adjustments
                                        sprSchBP_Sheet1.Cells(42, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "TotAfterAddToPLDeprOthSpecInc"
                                        sprSchBP_Sheet1.Cells(43, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    ' The deductions in rows 44 to 51 are read one by one, and
                                    ' their total in row 52 is taken from the document as given.
                                    ' This method does not sum them, so the grid shows what the
                                    ' document states even when the parts differ from the total.
                                    Case "DeductUs32_1_iii"
                                        sprSchBP_Sheet1.Cells(44, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeductUs32AD"
                                        sprSchBP_Sheet1.Cells(45, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "Amt32AC"
                                        sprSchBP_Sheet1.Cells(46, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "DebPLUs35ExcessAmt"
                                        sprSchBP_Sheet1.Cells(47, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "AmtDisallUs40NowAllow"
                                        sprSchBP_Sheet1.Cells(48, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "AmtDisallUs43BNowAllow"
                                        'Amount allowable under section 43B
                                        sprSchBP_Sheet1.Cells(49, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "AnyOthAmtAllDeduct"
                                        sprSchBP_Sheet1.Cells(50, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "DecProfIncLossAccICDSAdj"
                                        'Decrease in profit or increase in loss on account of ICDS adjustments
                                        sprSchBP_Sheet1.Cells(51, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "TotDeductionAmts"
                                        sprSchBP_Sheet1.Cells(52, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "PLAftAdjDedBusOthThanSpec"
                                        sprSchBP_Sheet1.Cells(53, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    ' Each section code under DeemedProfitBusUs fills one of rows
                                    ' 55 to 64, with TotDeemedProfitBusUs at row 64 copied rather
                                    ' than summed; the group element itself writes nothing.
                                    Case "DeemedProfitBusUs"
                                        If inode.ChildNodes(L).HasChildNodes Then
                                            For J As Integer = 0 To inode.ChildNodes(L).ChildNodes.Count - 1
                                                Select Case inode.ChildNodes(L).ChildNodes(J).Name.Replace(strVar, "")
                                                    Case "Section44AE"
                                                        sprSchBP_Sheet1.Cells(55, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "Section44B"
                                                        sprSchBP_Sheet1.Cells(56, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "Section44BB"
                                                        sprSchBP_Sheet1.Cells(57, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "Section44BBA"
                                                        sprSchBP_Sheet1.Cells(58, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "Section44BBB"
                                                        sprSchBP_Sheet1.Cells(59, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "Section44D"
                                                        sprSchBP_Sheet1.Cells(60, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "Section44DA"
                                                        sprSchBP_Sheet1.Cells(61, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "ChapterXIIG"
                                                        sprSchBP_Sheet1.Cells(62, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "FirstSchTActUs115B"
                                                        sprSchBP_Sheet1.Cells(63, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                    Case "TotDeemedProfitBusUs"
                                                        sprSchBP_Sheet1.Cells(64, intcol).Value = Val(inode.ChildNodes(L).ChildNodes(J).InnerText)
                                                End Select
                                            Next
                                        End If
                                    ' Rows 65 and 66 take the InnerText as is, without Val, so
                                    ' text like "1,200" lands in the cell unchanged; through Val
                                    ' it would have been cut to 1 at the comma.
                                    Case "NetPLAftAdjBusOthThanSpec"
                                        sprSchBP_Sheet1.Cells(65, intcol).Text = inode.ChildNodes(L).InnerText

                                    Case "NetPLBusOthThanSpec7A7B7C"
                                        sprSchBP_Sheet1.Cells(66, intcol).Text = inode.ChildNodes(L).InnerText
                                End Select
                            Next
                        End If

                    ' The speculative-business section fills rows 68 to 71 of the same column,
                    ' each from a single leaf through Val.
                    Case "SpecBusinessInc"
                        If inode.HasChildNodes Then
                            For L As Integer = 0 To inode.ChildNodes.Count - 1
                                If inode.ChildNodes(L) Is Nothing Then Continue For
                                Select Case inode.ChildNodes(L).Name.Replace(strVar, "")
                                    Case "NetPLFrmSpecBus"
                                        sprSchBP_Sheet1.Cells(68, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "AdditionUs28to44DA"
                                        sprSchBP_Sheet1.Cells(69, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "DeductUs28to44DA"
                                        sprSchBP_Sheet1.Cells(70, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "AdjustedPLFrmSpecuBus"
                                        sprSchBP_Sheet1.Cells(71, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                End Select
                            Next
                        End If

                    ' The specified-business section fills rows 73 to 78 through Val; its
                    ' deduction details are handled in the nested case below and go to row 80.
                    Case "IncSpecifiedBusiness"
                        If inode.HasChildNodes Then
                            For L As Integer = 0 To inode.ChildNodes.Count - 1
                                If inode.ChildNodes(L) Is Nothing Then Continue For
                                Select Case inode.ChildNodes(L).Name.Replace(strVar, "")
                                    Case "NetPLFrmSpecifiedBus"
                                        sprSchBP_Sheet1.Cells(73, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "AddSec28to44DA"
                                        sprSchBP_Sheet1.Cells(74, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "DedSec28to44DAOTDedSec35AD"
                                        sprSchBP_Sheet1.Cells(75, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "ProfitLossSpecifiedBusiness"
                                        sprSchBP_Sheet1.Cells(76, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "DedSec35AD1"
                                        sprSchBP_Sheet1.Cells(77, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    Case "ProfitLossSpecifiedBusFinal"
                                        sprSchBP_Sheet1.Cells(78, intcol).Value = Val(inode.ChildNodes(L).InnerText)
                                    ' This branch does not test HasChildNodes; an element with no
                                    ' children simply gives the loop below zero passes.
                                    Case "DedUs35ADSubSec5Dtls"
                                        Dim dedNode As Xml.XmlNode = inode.ChildNodes(L)
                                        For M As Integer = 0 To dedNode.ChildNodes.Count - 1
                                            Select Case dedNode.ChildNodes(M).Name.Replace(strVar, "")
                                                Case "DedUs35ADSubSec5"
                                                    ' Row 80 is written only while its Text is empty, so
                                                    ' a value already there, from an earlier import or
                                                    ' from the user, is kept. A second DedUs35ADSubSec5
                                                    ' child therefore cannot replace the first one's
                                                    ' write.
                                                    If sprSchBP_Sheet1.Cells(80, intcol).Text = "" Then
                                                        sprSchBP_Sheet1.Cells(80, intcol).Text = inode.ChildNodes(L).InnerText
                                                    End If
                                            End Select
                                        Next
                                End Select
                            Next
                        End If

                    ' This section is a single leaf whose value goes through Val straight into
                    ' txtNetTotalFromBP rather than into any grid.
                    Case "IncChrgUnHdProftGain"
                        txtNetTotalFromBP.Text = Val(inode.InnerText)

                    ' The set-off block fills sprBPSetOff_Sheet1 rows 3 to 7 as raw text. Column 2
                    ' holds the year's income under the head, column 3 the loss set off and column
                    ' 4 the income left after set-off, following the child element names.
                    Case "BusSetoffCurrYr"
                        If inode.HasChildNodes Then
                            For L As Integer = 0 To inode.ChildNodes.Count - 1
                                If inode.ChildNodes(L) Is Nothing Then Continue For
                                Select Case inode.ChildNodes(L).Name.Replace(strVar, "")
                                    ' Only column 3 of row 3 is written for this item; the totals
                                    ' in rows 6 and 7 below also land in column 3.
                                    Case "LossSetOffOnBusLoss"
                                        sprBPSetOff_Sheet1.Cells(3, 3).Text = inode.ChildNodes(L).InnerText
                                    Case "SpeculativeInc"
                                        ' Speculative income fills row 4 and specified income
                                        ' fills row 5. The two blocks share child names, so the
                                        ' parent element alone decides the row.
                                        If inode.ChildNodes(L).HasChildNodes Then
                                            For J As Integer = 0 To inode.ChildNodes(L).ChildNodes.Count - 1
                                                Select Case inode.ChildNodes(L).ChildNodes(J).Name.Replace(strVar, "")
                                                    Case "IncOfCurYrUnderThatHead"
                                                        sprBPSetOff_Sheet1.Cells(4, 2).Text = inode.ChildNodes(L).ChildNodes(J).InnerText
                                                    Case "BusLossSetoff"
                                                        sprBPSetOff_Sheet1.Cells(4, 3).Text = inode.ChildNodes(L).ChildNodes(J).InnerText
                                                    Case "IncOfCurYrAfterSetOff"
                                                        sprBPSetOff_Sheet1.Cells(4, 4).Text = inode.ChildNodes(L).ChildNodes(J).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "SpecifiedInc"
                                        If inode.ChildNodes(L).HasChildNodes Then
                                            For J As Integer = 0 To inode.ChildNodes(L).ChildNodes.Count - 1
                                                Select Case inode.ChildNodes(L).ChildNodes(J).Name.Replace(strVar, "")
                                                    Case "IncOfCurYrUnderThatHead"
                                                        sprBPSetOff_Sheet1.Cells(5, 2).Text = inode.ChildNodes(L).ChildNodes(J).InnerText
                                                    Case "BusLossSetoff"
                                                        sprBPSetOff_Sheet1.Cells(5, 3).Text = inode.ChildNodes(L).ChildNodes(J).InnerText
                                                    Case "IncOfCurYrAfterSetOff"
                                                        sprBPSetOff_Sheet1.Cells(5, 4).Text = inode.ChildNodes(L).ChildNodes(J).InnerText
                                                End Select
                                            Next
                                        End If
                                    ' The total and the remaining loss are copied as text into
                                    ' column 3 of rows 6 and 7, not computed from rows 3 to 5.
                                    Case "TotLossSetOffOnBus"
                                        sprBPSetOff_Sheet1.Cells(6, 3).Text = inode.ChildNodes(L).InnerText
                                    Case "LossRemainSetOffOnBus"
                                        sprBPSetOff_Sheet1.Cells(7, 3).Text = inode.ChildNodes(L).InnerText
                                End Select
                            Next
                        End If
                End Select
            Next

        End If

        ' Called directly once the cells are filled, so whatever the handler derives from the
        ' grids works on the imported data; a fresh Object and empty EventArgs stand in for the
        ' sender and event.
        btnBP1_Click(New Object, New EventArgs)
        ' Runs last, after btnBP1_Click and with Nothing for both arguments, so it sees the grids
        ' as both the import and that handler left them.
        sprSchBP_Change(Nothing, Nothing)
    End Sub

End Class
