' Turns the rows of the form's deduction grid into XML elements on a caller-supplied
' XmlTextWriter, as part of the frmITR5_19 form class. WriteVIADeduction reads each row's section
' code from column 0 and its amount from column 1 or column 2, chosen by strType. It writes one
' element per matching row and closes each of two groups with a total element. The grid
' sprDeduction_Sheet1 is the only form state it reads, and it changes nothing in it. It writes
' only complete child elements and never opens or closes a parent, so the caller must position the
' writer inside the enclosing element before the call and close that element afterwards.
Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports NorraVio.clsGlobal
Imports NorraVio.ClsGrid

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Emits section elements named STRVAR &amp; "Section" &amp; code, then STRVAR &amp;
    ''' "TotPartBchapterVIA" after the 80G and 80GGC groups and STRVAR &amp; "TotPartCchapterVIA"
    ''' after the rest. strType picks the amount column: "UsrDeductUndChapVIA" reads column 1 and
    ''' "DeductUndChapVIA" reads column 2. Any other value writes no section elements but still
    ''' writes both totals as 0. The writer is passed ByRef but never reassigned, so the caller's
    ''' own writer receives the output. Each section gets its own full pass over the grid, so
    ''' element order follows the section order in this code, not the row order in the grid.
    ''' </summary>
    Private Sub WriteVIADeduction(ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String, ByVal strType As String)
        ' tpbvia totals 80G and 80GGC, and tpcvia totals every later section. Both are Integer, so
        ' each running sum is rounded when stored. With one 80G row of 1500.75, the element gets
        ' "1500.75" but tpbvia becomes 1501, and ties go to the even integer, so 2.5 becomes 2. A
        ' sum above Integer.MaxValue throws OverflowException and stops the write part-way.
        Dim i1, tpcvia, tpbvia As Integer
        tpbvia = 0
        tpcvia = 0
        ' Scans rows 0 to NonEmptyRowCount - 1; when the count is 0 the body never runs and only
        ' the zero totals are written.
        For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Skips rows with a blank code. Because the match below is exact, only a code entered
            ' exactly as "80G" qualifies, and " 80G" with a leading space is not written.
            If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i1, 0).Text = "80G" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        ' Val takes the leading number of the cell value, so "12abc" gives 12 and
                        ' text with no leading number gives 0. The Double is written in its string
                        ' form. With STRVAR "X" and code 80G, the element is XSection80G.
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                        ' The same column feeds both the element and the total, so the total
                        ' matches the written values apart from rounding. Duplicate 80G rows each
                        ' write their own element, and all of them add to tpbvia.
                        tpbvia = Val(tpbvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                        tpbvia = Val(tpbvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                    End If
                End If
            End If
        Next
        ' Same pattern for 80GGC, which still belongs to the first total.
        For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i1, 0).Text = "80GGC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                        tpbvia = Val(tpbvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                        tpbvia = Val(tpbvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                    End If
                End If
            End If
        Next
        ' Written after both the 80G and 80GGC passes so it covers both; the element appears with
        ' value 0 even when no row matched.
        textWriter.WriteElementString(STRVAR & "TotPartBchapterVIA", tpbvia)
        ' From here on amounts go into tpcvia, which starts at 0, so nothing from the first group
        ' carries into the second total.
        For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i1, 0).Text = "80IA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                    End If
                End If
            End If
        Next
        For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i1, 0).Text = "80IAB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                    End If
                End If
            End If
        Next
        For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i1, 0).Text = "80IAC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                    End If
                End If
            End If
        Next
        ' Trim is omitted for this and the next few codes, but the text already equals the literal
        ' exactly, so the element name is the same as it would be with Trim.
        For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i1, 0).Text = "80IB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i1, 0).Text, Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i1, 0).Text, Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                    End If
                End If
            End If
        Next
        For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i1, 0).Text = "80IBA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i1, 0).Text, Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i1, 0).Text, Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                    End If
                End If
            End If
        Next
        ' Both spellings map to the single element name Section80IC. A grid with one row of each
        ' writes two Section80IC elements and adds both amounts to tpcvia.
        For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i1, 0).Text = "80IC/80IE" Or sprDeduction_Sheet1.Cells(i1, 0).Text = "80IC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                    End If
                End If
            End If
        Next
        ' The three sections 80ID, 80JJA and 80JJAA are written in a different order depending on
        ' strType: 80ID comes first for "DeductUndChapVIA" and last otherwise. Only the element
        ' order differs; the amounts and the total are the same either way.
        If strType = "DeductUndChapVIA" Then
            ' In this branch strType is "DeductUndChapVIA", so each match takes the column 2 path
            ' below.
            For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(i1, 0).Text = "80ID" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                            tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                            tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                        End If
                    End If
                End If
            Next
            For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(i1, 0).Text = "80JJA" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i1, 0).Text, Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                            tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i1, 0).Text, Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                            tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                        End If
                    End If
                End If
            Next
            For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(i1, 0).Text = "80JJAA" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i1, 0).Text, Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                            tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i1, 0).Text, Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                            tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                        End If
                    End If
                End If
            Next
        Else
            ' Reached for "UsrDeductUndChapVIA" and for any other strType. For any other value the
            ' inner checks all fail and nothing is written.
            For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(i1, 0).Text = "80JJA" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i1, 0).Text, Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                            tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i1, 0).Text, Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                            tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                        End If
                    End If
                End If
            Next
            For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(i1, 0).Text = "80JJAA" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i1, 0).Text, Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                            tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i1, 0).Text, Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                            tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                        End If
                    End If
                End If
            Next
            ' Here 80ID follows 80JJA and 80JJAA, so rows for 80ID and 80JJA with STRVAR "X"
            ' produce XSection80JJA before XSection80ID.
            For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(i1, 0).Text = "80ID" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                            tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                            tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                        End If
                    End If
                End If
            Next
        End If
        ' 80LA and then 80P are written last in both branches, after the 80ID group.
        For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i1, 0).Text = "80LA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                    End If
                End If
            End If
        Next
        For i1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i1, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i1, 0).Text = "80P" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 1).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i1, 0).Text), Val(sprDeduction_Sheet1.Cells(i1, 2).Value))
                        tpcvia = Val(tpcvia) + Val(sprDeduction_Sheet1.Cells(i1, 2).Value)
                    End If
                End If
            End If
        Next
        ' Covers everything from 80IA through 80P. Example: under "UsrDeductUndChapVIA", column 1
        ' holds 100 for 80IA and 50.5 for 80P. tpcvia becomes 100, then 150.5 rounds to the even
        ' 150, and "150" is written.
        textWriter.WriteElementString(STRVAR & "TotPartCchapterVIA", tpcvia)
    End Sub
End Class
