' Populates this form's controls from a parsed XML tree holding three annexure sections, Part1,
' Part2 and Part3. LoadAnnexture walks the children of the given root and strips an ns2: or ns3:
' prefix from each element name. It then dispatches on the bare name to fill text boxes, combo
' boxes and FarPoint spread sheets. Flag elements map Y, N and sometimes X onto fixed combo
' indexes. Each repeating detail element fills one spread row, tracked by a per-sheet row counter
' that lives only for one call, and amount columns are summed into total text boxes as rows are
' written.
Imports System.Xml
Imports Newtonsoft.Json
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports BriteRex.API21
Imports ElvaTec
Imports System.Net.Mail
Imports Microsoft.Win32                 'this dll will help you to access the system registry
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType.NumberCellType
Imports BriteRex.API21.Schema.v26V3_20240203.IT210._10B

Partial Public Class frm10B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects root to be the direct parent of the Part1, Part2 and Part3 elements, because only
    ''' its children, their children and one level below that are matched. Rows are written from row
    ''' 0 downward on every call. Cells are overwritten where new values land, but rows beyond those
    ''' written are not cleared here, and combo indexes and text boxes are set only for elements
    ''' actually present.
    ''' </summary>
    Private Sub LoadAnnexture(ByRef document As XmlDocument, ByRef root As XmlNode)
        ' A root with no child elements leaves every control exactly as it was.
        If root.HasChildNodes Then

            Dim i As Integer
            Dim j As Integer
            Dim name As String
            ' p1 to p10 each hold the next row to write on one sheet: p1 for sprPoint4, p2 to p9
            ' for sprPart21 to sprPart28 in that order, and p10 for sprPart3. Being locals, they
            ' restart at zero per call, but they keep counting if the same Part element appears
            ' twice under root, so a second Part2 appends rows after the first instead of
            ' overwriting them.
            Dim p1 As Integer = 0

            Dim p2 As Integer = 0
            Dim p3 As Integer = 0
            Dim p4 As Integer = 0
            Dim p5 As Integer = 0
            Dim p6 As Integer = 0
            Dim p7 As Integer = 0
            Dim p8 As Integer = 0
            Dim p9 As Integer = 0
            Dim p10 As Integer = 0

            ' k indexes the third level, the fields inside one detail element. name2 is reused for
            ' both the second and third level names.
            Dim k As Integer
            Dim name2 As String

            ' Children are visited in document order, but each section is picked by name, so Part3
            ' may come before Part1 without changing the result. When a scalar element is
            ' repeated, the last one wins.
            For i = 0 To root.ChildNodes.Count - 1
                ' Both accepted prefixes are exactly four characters, so Substring(4, Length - 4)
                ' removes just the prefix: "ns3:Part2" has length 9 and becomes Substring(4, 5),
                ' which is "Part2". Any other prefix, such as "ns1:", is kept, so that element
                ' matches no Case below and is skipped without error.
                If root.ChildNodes(i).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).Name.StartsWith("ns3:") = True Then
                    name = root.ChildNodes(i).Name.Substring(4, root.ChildNodes(i).Name.Length - 4)
                Else
                    name = root.ChildNodes(i).Name
                End If

                ' Names not listed here fall through the Select silently, so unknown or misspelled
                ' sections cause no error and load nothing.
                Select Case name
                    ' Part1 mixes flag combos, free-text detail boxes, two numeric-index combos
                    ' and one repeating detail list that goes into sprPoint4.
                    Case "Part1"
                        If root.ChildNodes(i).HasChildNodes Then
                            For j = 0 To root.ChildNodes(i).ChildNodes.Count - 1
                                ' The same four-character prefix strip is applied one level down,
                                ' so a field like "ns2:IncomePrvs" matches the Case "IncomePrvs".
                                If root.ChildNodes(i).ChildNodes(j).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).ChildNodes(j).Name.StartsWith("ns3:") = True Then
                                    name2 = root.ChildNodes(i).ChildNodes(j).Name.Substring(4, root.ChildNodes(i).ChildNodes(j).Name.Length - 4)
                                Else
                                    name2 = root.ChildNodes(i).ChildNodes(j).Name
                                End If
                                Select Case name2
                                    Case "IncomePrvs"
                                        ' Copied verbatim, with no numeric parsing or validation.
                                        txtAnn1.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "Section11_1"
                                        ' Exact, case-sensitive comparison: "Y" selects index 1
                                        ' and "N" selects index 2. Anything else selects index 0,
                                        ' including empty text, a lowercase "y" or a value padded
                                        ' with spaces.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboAnn2.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboAnn2.SelectedIndex = 2
                                        Else
                                            cboAnn2.SelectedIndex = 0
                                        End If
                                    Case "Section11_1Dtl"
                                        txtAnn2b.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "AccmltdType"
                                        ' The element text is used directly as the item index, so
                                        ' the stored number must follow the combo's item order:
                                        ' "2" selects the third item. Text that CInt cannot
                                        ' convert throws InvalidCastException. A number outside
                                        ' the item range makes SelectedIndex throw
                                        ' ArgumentOutOfRangeException. Nothing here catches either
                                        ' exception, so the rest of the load would be abandoned.
                                        cboAnn3a.SelectedIndex = CInt(root.ChildNodes(i).ChildNodes(j).InnerText)
                                    Case "PropertyType"
                                        ' Same index-from-number rule as AccmltdType, applied to
                                        ' cboAnn3c, and it carries the same exceptions for
                                        ' non-numeric or out-of-range text.
                                        cboAnn3c.SelectedIndex = CInt(root.ChildNodes(i).ChildNodes(j).InnerText)
                                    Case "IncmAcuumulated"
                                    Case "IncmAcuumulatedDtl"
                                        txtAnn3.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "Section11_c"
                                        ' This flag has a third value: "X" maps to index 3, so
                                        ' cboAnn4 needs at least four items. Any other text falls
                                        ' back to index 0.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboAnn4.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboAnn4.SelectedIndex = 2
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "X" Then
                                            cboAnn4.SelectedIndex = 3
                                        Else
                                            cboAnn4.SelectedIndex = 0
                                        End If
                                    Case "Section11_cDtl"
                                        ' Grows the sheet just before the row about to be written
                                        ' would be the last one, which keeps a spare empty row
                                        ' below the data. For example, with RowCount 3, writing
                                        ' rows 0 and 1 adds nothing. At p1 = 2 the test 2 >= 2
                                        ' holds, so RowCount becomes 4 and row 3 stays empty.
                                        ' Because the sheet grows by at most one row per detail
                                        ' element and p1 also rises by one, row p1 is always
                                        ' inside the sheet.
                                        If p1 >= sprPoint4_Sheet1.RowCount - 1 Then
                                            sprPoint4_Sheet1.RowCount += 1
                                        End If
                                        ' A detail element with no child fields still uses up a
                                        ' row, since p1 advances below regardless, so it leaves a
                                        ' blank row on the sheet.
                                        If root.ChildNodes(i).ChildNodes(j).HasChildNodes Then
                                            For k = 0 To root.ChildNodes(i).ChildNodes(j).ChildNodes.Count - 1
                                                ' name2 is reassigned here while the outer Select
                                                ' Case on name2 is running. This is harmless because
                                                ' VB evaluates the Select Case expression once on
                                                ' entry.
                                                If root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns3:") = True Then
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Substring(4, root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Length - 4)
                                                Else
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name
                                                End If
                                                Select Case name2
                                                    Case "DtlsSection11_c"
                                                        ' Column 0 takes the descriptive text and column 1
                                                        ' takes the amount, both copied as text.
                                                        sprPoint4_Sheet1.Cells(p1, 0).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                    Case "AmtSection11_c"
                                                        sprPoint4_Sheet1.Cells(p1, 1).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                        ' Unlike the Part2 totals, this total is rebuilt
                                                        ' from the sheet after every amount. It is cleared
                                                        ' and then summed over column 1 for rows 0 to
                                                        ' NonEmptyRowCount - 1. Rows left on the sheet from
                                                        ' before this load are therefore included, and a
                                                        ' repeated amount field in one detail is not counted
                                                        ' twice. For example, amounts 100 and 250 on rows 0
                                                        ' and 1 give "100" after the first and "350" after
                                                        ' the second.
                                                        txtPart1Total4.Text = ""
                                                        For m As Integer = 0 To sprPoint4_Sheet1.NonEmptyRowCount - 1
                                                            ' Val reads only the leading numeric part of a
                                                            ' value: "1,200" stops at the comma and counts as 1,
                                                            ' and empty text counts as 0. The Double result is
                                                            ' stored back as text.
                                                            txtPart1Total4.Text = Val(txtPart1Total4.Text) + Val(sprPoint4_Sheet1.Cells(m, 1).Value)
                                                        Next
                                                End Select
                                            Next
                                        End If
                                        ' Advances only after all fields of this detail are
                                        ' written, so every field of one detail lands on the same
                                        ' row.
                                        p1 += 1
                                    Case "Incm11_2"
                                        ' Copied verbatim into txtAnn5.
                                        txtAnn5.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "Incm11_2_b"
                                        ' Three-way flag like Section11_c: "Y" maps to 1, "N" to 2
                                        ' and "X" to 3, and everything else to 0.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboAnn6.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboAnn6.SelectedIndex = 2
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "X" Then
                                            cboAnn6.SelectedIndex = 3
                                        Else
                                            cboAnn6.SelectedIndex = 0
                                        End If
                                    Case "Incm11_2_b_Dtl"
                                        ' Free-text detail for the preceding flag. It is loaded
                                        ' independently, so it appears even when the flag is "N"
                                        ' or missing.
                                        txtAnn6.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "Section11_1_b"
                                        ' Same Y/N/X mapping onto indexes 1, 2 and 3, this time
                                        ' for cboAnn7.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboAnn7.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboAnn7.SelectedIndex = 2
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "X" Then
                                            cboAnn7.SelectedIndex = 3
                                        Else
                                            cboAnn7.SelectedIndex = 0
                                        End If
                                    Case "Section11_1_b_Dtl"
                                        txtAnn7.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "OthethanCharity"
                                        ' Two-valued flag: it has no "X" case, so an "X" here
                                        ' selects index 0 like any other unrecognised text.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboAnn8a.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboAnn8a.SelectedIndex = 2
                                        Else
                                            cboAnn8a.SelectedIndex = 0
                                        End If
                                    Case "OthethanCharityDtl"
                                        txtAnn8a.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "RemainInvstd"
                                        ' Same two-valued mapping for cboAnn8b: "Y" selects 1, "N"
                                        ' selects 2 and anything else selects 0.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboAnn8b.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboAnn8b.SelectedIndex = 2
                                        Else
                                            cboAnn8b.SelectedIndex = 0
                                        End If
                                    Case "RemainInvstdDtl"
                                        ' Copied verbatim; an empty element clears txtAnn8b to an
                                        ' empty string.
                                        txtAnn8b.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "NotUtilized"
                                        ' Two-valued flag for cboAnn8c, following the same Y and N
                                        ' rule with 0 as the fallback.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboAnn8c.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboAnn8c.SelectedIndex = 2
                                        Else
                                            cboAnn8c.SelectedIndex = 0
                                        End If
                                    Case "NotUtilizedDtl"
                                        txtAnn8c.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                End Select
                            Next
                        End If

                    ' Part2 holds eight pairs of elements. Each pair is a Y/N flag plus a
                    ' repeating detail, and each detail type owns its own sheet, row counter and
                    ' total box. In Part2 the totals add onto the box's current text rather than
                    ' being rebuilt.
                    Case "Part2"
                        If root.ChildNodes(i).HasChildNodes Then
                            For j = 0 To root.ChildNodes(i).ChildNodes.Count - 1
                                If root.ChildNodes(i).ChildNodes(j).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).ChildNodes(j).Name.StartsWith("ns3:") = True Then
                                    name2 = root.ChildNodes(i).ChildNodes(j).Name.Substring(4, root.ChildNodes(i).ChildNodes(j).Name.Length - 4)
                                Else
                                    name2 = root.ChildNodes(i).ChildNodes(j).Name
                                End If
                                Select Case name2
                                    Case "PropertyLent"
                                        ' Two-valued flag: "Y" maps to 1, "N" to 2 and anything
                                        ' else to 0.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboPart21.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboPart21.SelectedIndex = 2
                                        Else
                                            cboPart21.SelectedIndex = 0
                                        End If
                                    Case "PropertyLentDtl"
                                        ' Same growth rule as the Part1 sheet. If the sheet starts
                                        ' with no rows, the test 0 >= -1 holds, so RowCount
                                        ' becomes 1 and row 0 can be written. The next detail then
                                        ' finds 1 >= 0 and grows the sheet to 2.
                                        If p2 >= sprPart21_Sheet1.RowCount - 1 Then
                                            sprPart21_Sheet1.RowCount += 1
                                        End If
                                        If root.ChildNodes(i).ChildNodes(j).HasChildNodes Then
                                            For k = 0 To root.ChildNodes(i).ChildNodes(j).ChildNodes.Count - 1
                                                If root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns3:") = True Then
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Substring(4, root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Length - 4)
                                                Else
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name
                                                End If
                                                Select Case name2
                                                    Case "PropertyLentDtls"
                                                        ' This sheet has four columns: details text in 0,
                                                        ' amount in 1, rate in 2 and nature in 3. Only the
                                                        ' amount is summed, and the rate is stored as text
                                                        ' without any conversion.
                                                        sprPart21_Sheet1.Cells(p2, 0).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                    Case "PropertyLentAmt"
                                                        sprPart21_Sheet1.Cells(p2, 1).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                        ' Adds to whatever txtPart2Total1 already shows,
                                                        ' since this method never resets it, so the box must
                                                        ' start blank or at zero for the total to match the
                                                        ' rows. For example, amounts 5000 and 2500 on an
                                                        ' empty box give "7500". A detail with two amount
                                                        ' fields keeps only the second in the cell, but both
                                                        ' are added to the total.
                                                        txtPart2Total1.Text = Val(txtPart2Total1.Text) + Val(sprPart21_Sheet1.Cells(p2, 1).Text)
                                                    Case "PropertyLentRate"
                                                        sprPart21_Sheet1.Cells(p2, 2).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                    Case "PropertyLentNatr"
                                                        sprPart21_Sheet1.Cells(p2, 3).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                End Select
                                            Next
                                        End If
                                        ' One row per PropertyLentDtl element, written in document
                                        ' order.
                                        p2 += 1
                                    Case "PropertyMade"
                                        ' Flag for cboPart22, following the same Y/N/other mapping
                                        ' to 1, 2 and 0.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboPart22.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboPart22.SelectedIndex = 2
                                        Else
                                            cboPart22.SelectedIndex = 0
                                        End If
                                    Case "PropertyMadeDtl"
                                        ' Keeps one spare row below the data on sprPart22, using
                                        ' its own counter p3.
                                        If p3 >= sprPart22_Sheet1.RowCount - 1 Then
                                            sprPart22_Sheet1.RowCount += 1
                                        End If
                                        If root.ChildNodes(i).ChildNodes(j).HasChildNodes Then
                                            For k = 0 To root.ChildNodes(i).ChildNodes(j).ChildNodes.Count - 1
                                                If root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns3:") = True Then
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Substring(4, root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Length - 4)
                                                Else
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name
                                                End If
                                                Select Case name2
                                                    Case "PropertyMadeDtls"
                                                        sprPart22_Sheet1.Cells(p3, 0).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                    Case "PropertyMadeAmt"
                                                        sprPart22_Sheet1.Cells(p3, 1).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                        ' Running total kept in txtPart2Total2. Amounts 300
                                                        ' and 700 give "1000", provided the box started
                                                        ' blank.
                                                        txtPart2Total2.Text = Val(txtPart2Total2.Text) + Val(sprPart22_Sheet1.Cells(p3, 1).Text)
                                                End Select
                                            Next
                                        End If
                                        ' Advances past this detail's row even if it carried no
                                        ' fields.
                                        p3 += 1
                                    Case "PaymntMade"
                                        ' Flag for cboPart23: "Y" maps to 1, "N" to 2 and anything
                                        ' else to 0.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboPart23.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboPart23.SelectedIndex = 2
                                        Else
                                            cboPart23.SelectedIndex = 0
                                        End If
                                    Case "PaymntMadeDtl"
                                        ' sprPart23 grows under its own counter p4, independent of
                                        ' the other Part2 sheets.
                                        If p4 >= sprPart23_Sheet1.RowCount - 1 Then
                                            sprPart23_Sheet1.RowCount += 1
                                        End If
                                        If root.ChildNodes(i).ChildNodes(j).HasChildNodes Then
                                            For k = 0 To root.ChildNodes(i).ChildNodes(j).ChildNodes.Count - 1
                                                If root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns3:") = True Then
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Substring(4, root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Length - 4)
                                                Else
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name
                                                End If
                                                Select Case name2
                                                    Case "PaymntMadeDtls"
                                                        ' Column 0 holds the details text; only the amount
                                                        ' in column 1 feeds a total.
                                                        sprPart23_Sheet1.Cells(p4, 0).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                    Case "PaymntMadeAmt"
                                                        sprPart23_Sheet1.Cells(p4, 1).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                        ' Accumulates into txtPart2Total3 on top of its
                                                        ' existing text. An amount Val cannot read, such as
                                                        ' "abc", adds 0.
                                                        txtPart2Total3.Text = Val(txtPart2Total3.Text) + Val(sprPart23_Sheet1.Cells(p4, 1).Text)
                                                End Select
                                            Next
                                        End If
                                        ' Moves to the next row of sprPart23 for the following
                                        ' PaymntMadeDtl element.
                                        p4 += 1
                                    Case "ServiceTrust"
                                        ' Flag for cboPart24 with the same Y/N/other mapping.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboPart24.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboPart24.SelectedIndex = 2
                                        Else
                                            cboPart24.SelectedIndex = 0
                                        End If
                                    Case "ServiceTrustDtl"
                                        ' Spare-row growth for sprPart24, driven by p5.
                                        If p5 >= sprPart24_Sheet1.RowCount - 1 Then
                                            sprPart24_Sheet1.RowCount += 1
                                        End If
                                        If root.ChildNodes(i).ChildNodes(j).HasChildNodes Then
                                            For k = 0 To root.ChildNodes(i).ChildNodes(j).ChildNodes.Count - 1
                                                If root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns3:") = True Then
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Substring(4, root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Length - 4)
                                                Else
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name
                                                End If
                                                Select Case name2
                                                    Case "ServiceTrustDtls"
                                                        sprPart24_Sheet1.Cells(p5, 0).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                    Case "ServiceTrustAmt"
                                                        sprPart24_Sheet1.Cells(p5, 1).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                        ' Running sum into txtPart2Total4. A negative amount
                                                        ' such as "-200" is read by Val as -200 and lowers
                                                        ' the total.
                                                        txtPart2Total4.Text = Val(txtPart2Total4.Text) + Val(sprPart24_Sheet1.Cells(p5, 1).Text)
                                                End Select
                                            Next
                                        End If
                                        ' p5 rises once per ServiceTrustDtl element.
                                        p5 += 1
                                    Case "ShareSecrty"
                                        ' Flag for cboPart25: "Y" maps to 1, "N" to 2 and other
                                        ' text to 0.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboPart25.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboPart25.SelectedIndex = 2
                                        Else
                                            cboPart25.SelectedIndex = 0
                                        End If
                                    Case "ShareSecrtyDtl"
                                        ' sprPart25 grows under p6 with the same
                                        ' keep-one-spare-row rule.
                                        If p6 >= sprPart25_Sheet1.RowCount - 1 Then
                                            sprPart25_Sheet1.RowCount += 1
                                        End If
                                        If root.ChildNodes(i).ChildNodes(j).HasChildNodes Then
                                            For k = 0 To root.ChildNodes(i).ChildNodes(j).ChildNodes.Count - 1
                                                If root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns3:") = True Then
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Substring(4, root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Length - 4)
                                                Else
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name
                                                End If
                                                Select Case name2
                                                    Case "ShareSecrtyDtls"
                                                        sprPart25_Sheet1.Cells(p6, 0).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                    Case "ShareSecrtyAmt"
                                                        sprPart25_Sheet1.Cells(p6, 1).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                        ' Adds into txtPart2Total5. A decimal amount like
                                                        ' "12.50" is summed as 12.5 and shown as "12.5".
                                                        txtPart2Total5.Text = Val(txtPart2Total5.Text) + Val(sprPart25_Sheet1.Cells(p6, 1).Text)
                                                End Select
                                            Next
                                        End If
                                        ' Next ShareSecrtyDtl element goes on the following row.
                                        p6 += 1
                                    Case "ShareSecrtyBhalf"
                                        ' Flag for cboPart26, using the same two-valued mapping.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboPart26.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboPart26.SelectedIndex = 2
                                        Else
                                            cboPart26.SelectedIndex = 0
                                        End If
                                    Case "ShareSecrtyBhalfDtl"
                                        ' sprPart26 grows under p7; its rows are counted
                                        ' separately from the ShareSecrty sheet even though the
                                        ' element names are similar.
                                        If p7 >= sprPart26_Sheet1.RowCount - 1 Then
                                            sprPart26_Sheet1.RowCount += 1
                                        End If
                                        If root.ChildNodes(i).ChildNodes(j).HasChildNodes Then
                                            For k = 0 To root.ChildNodes(i).ChildNodes(j).ChildNodes.Count - 1
                                                If root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns3:") = True Then
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Substring(4, root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Length - 4)
                                                Else
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name
                                                End If
                                                Select Case name2
                                                    ' Matched by the full name "ShareSecrtyBhalfDtls",
                                                    ' so fields of the plain ShareSecrty detail never
                                                    ' land on this sheet.
                                                    Case "ShareSecrtyBhalfDtls"
                                                        sprPart26_Sheet1.Cells(p7, 0).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                    Case "ShareSecrtyBhalfAmt"
                                                        sprPart26_Sheet1.Cells(p7, 1).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                        ' Accumulates into txtPart2Total6 on top of its
                                                        ' prior text.
                                                        txtPart2Total6.Text = Val(txtPart2Total6.Text) + Val(sprPart26_Sheet1.Cells(p7, 1).Text)
                                                End Select
                                            Next
                                        End If
                                        ' p7 advances per ShareSecrtyBhalfDtl element.
                                        p7 += 1
                                    Case "IncomePrprtyDivrt"
                                        ' Flag for cboPart27: "Y" maps to 1, "N" to 2 and anything
                                        ' else to 0.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboPart27.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboPart27.SelectedIndex = 2
                                        Else
                                            cboPart27.SelectedIndex = 0
                                        End If
                                    Case "IncomePrprtyDivrtDtl"
                                        ' sprPart27 grows under p8 as each IncomePrprtyDivrtDtl
                                        ' arrives.
                                        If p8 >= sprPart27_Sheet1.RowCount - 1 Then
                                            sprPart27_Sheet1.RowCount += 1
                                        End If
                                        If root.ChildNodes(i).ChildNodes(j).HasChildNodes Then
                                            For k = 0 To root.ChildNodes(i).ChildNodes(j).ChildNodes.Count - 1
                                                If root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns3:") = True Then
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Substring(4, root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Length - 4)
                                                Else
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name
                                                End If
                                                Select Case name2
                                                    Case "IncomePrprtyDivrtDtls"
                                                        sprPart27_Sheet1.Cells(p8, 0).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                    Case "IncomePrprtyDivrtAmt"
                                                        sprPart27_Sheet1.Cells(p8, 1).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                        ' Running sum into txtPart2Total7, computed with the
                                                        ' same Val-based addition as the other Part2 totals.
                                                        txtPart2Total7.Text = Val(txtPart2Total7.Text) + Val(sprPart27_Sheet1.Cells(p8, 1).Text)
                                                End Select
                                            Next
                                        End If
                                        ' Moves p8 to the next row.
                                        p8 += 1
                                    Case "IncomePrprty"
                                        ' Last Part2 flag, for cboPart28, with the same Y/N/other
                                        ' mapping.
                                        If root.ChildNodes(i).ChildNodes(j).InnerText = "Y" Then
                                            cboPart28.SelectedIndex = 1
                                        ElseIf root.ChildNodes(i).ChildNodes(j).InnerText = "N" Then
                                            cboPart28.SelectedIndex = 2
                                        Else
                                            cboPart28.SelectedIndex = 0
                                        End If
                                    Case "IncomePrprtyDtl"
                                        ' sprPart28 grows under p9 with the spare-row rule.
                                        If p9 >= sprPart28_Sheet1.RowCount - 1 Then
                                            sprPart28_Sheet1.RowCount += 1
                                        End If
                                        If root.ChildNodes(i).ChildNodes(j).HasChildNodes Then
                                            For k = 0 To root.ChildNodes(i).ChildNodes(j).ChildNodes.Count - 1
                                                If root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns3:") = True Then
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Substring(4, root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Length - 4)
                                                Else
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name
                                                End If
                                                Select Case name2
                                                    Case "IncomePrprtyDtls"
                                                        sprPart28_Sheet1.Cells(p9, 0).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                    Case "IncomePrprtyAmt"
                                                        sprPart28_Sheet1.Cells(p9, 1).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                        ' Running sum into txtPart2Total8. An element that
                                                        ' appears twice contributes both of its amounts.
                                                        txtPart2Total8.Text = Val(txtPart2Total8.Text) + Val(sprPart28_Sheet1.Cells(p9, 1).Text)
                                                End Select
                                            Next
                                        End If
                                        ' p9 advances per IncomePrprtyDtl element.
                                        p9 += 1
                                End Select
                            Next
                        End If

                    ' Part3 holds repeating investment rows plus the place and date of signing.
                    Case "Part3"
                        If root.ChildNodes(i).HasChildNodes Then
                            ' Unlike the Part2 totals, both Part3 totals are cleared before
                            ' summing. This only happens when Part3 has children, so an empty
                            ' Part3 element leaves the earlier totals unchanged.
                            txtNominalInvest.Text = ""
                            txtIncomeInv.Text = ""
                            For j = 0 To root.ChildNodes(i).ChildNodes.Count - 1
                                If root.ChildNodes(i).ChildNodes(j).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).ChildNodes(j).Name.StartsWith("ns3:") = True Then
                                    name2 = root.ChildNodes(i).ChildNodes(j).Name.Substring(4, root.ChildNodes(i).ChildNodes(j).Name.Length - 4)
                                Else
                                    name2 = root.ChildNodes(i).ChildNodes(j).Name
                                End If
                                Select Case name2
                                    Case "InvstmtHeld"
                                        ' sprPart3 grows under p10 with the same
                                        ' keep-one-spare-row rule.
                                        If p10 >= sprPart3_Sheet1.RowCount - 1 Then
                                            sprPart3_Sheet1.RowCount += 1
                                        End If
                                        If root.ChildNodes(i).ChildNodes(j).HasChildNodes Then
                                            For k = 0 To root.ChildNodes(i).ChildNodes(j).ChildNodes.Count - 1
                                                If root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns2:") = True Or root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.StartsWith("ns3:") = True Then
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Substring(4, root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name.Length - 4)
                                                Else
                                                    name2 = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).Name
                                                End If
                                                Select Case name2
                                                    Case "ConcernNameAdr"
                                                        ' This sheet has five columns: name and address in
                                                        ' 0, class in 1, nominal value in 2, income in 3 and
                                                        ' the Yes/No flag in 4.
                                                        sprPart3_Sheet1.Cells(p10, 0).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                    Case "ClassOfShare"
                                                        sprPart3_Sheet1.Cells(p10, 1).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                    Case "NominalValue"
                                                        sprPart3_Sheet1.Cells(p10, 2).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                        ' Sums the nominal values. For example, values 10000
                                                        ' and 5000 on two rows give "15000".
                                                        txtNominalInvest.Text = Val(txtNominalInvest.Text) + Val(sprPart3_Sheet1.Cells(p10, 2).Text)
                                                    Case "IncmInvstmnt"
                                                        sprPart3_Sheet1.Cells(p10, 3).Text = root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText
                                                        ' Income is summed the same way into txtIncomeInv
                                                        ' and starts from the cleared box, so a single row
                                                        ' of 800 gives "800".
                                                        txtIncomeInv.Text = Val(txtIncomeInv.Text) + Val(sprPart3_Sheet1.Cells(p10, 3).Text)
                                                    Case "AmtExcds5Per"
                                                        ' Only an exact "Y" gives "Yes"; any other text,
                                                        ' including empty, writes "No". If this field is
                                                        ' missing, the cell keeps whatever it held before.
                                                        If root.ChildNodes(i).ChildNodes(j).ChildNodes(k).InnerText = "Y" Then
                                                            sprPart3_Sheet1.Cells(p10, 4).Text = "Yes"
                                                        Else
                                                            sprPart3_Sheet1.Cells(p10, 4).Text = "No"
                                                        End If
                                                End Select
                                            Next
                                        End If
                                        ' p10 advances once per InvstmtHeld element.
                                        p10 += 1
                                    Case "PlaceofSign"
                                        ' Copied verbatim into txtPlace.
                                        txtPlace.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "dateofSign"
                                        ' CDate parses the text using the current culture's date
                                        ' rules and throws InvalidCastException if it cannot. The
                                        ' result is always shown as two-digit day, two-digit month
                                        ' and four-digit year separated by slashes, whatever form
                                        ' the XML used.
                                        txtdate.Text = Format(CDate(root.ChildNodes(i).ChildNodes(j).InnerText), "dd/MM/yyyy")
                                End Select
                            Next
                        End If

                End Select
            Next
        End If
    End Sub

End Class
