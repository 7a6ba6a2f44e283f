' Writes a form's Chapter VI-A deduction figures from the deduction grid into an XML document as
' one element per recognised section code. A single method scans the grid repeatedly, once per
' section code, and emits matching rows in a fixed section order. It keeps two running totals, one
' for the 80G-family sections and one for the 80I/80J/80L sections. Each total is written as its
' own element right after its group. The caller supplies the open writer, an element-name prefix
' and a selector that picks which grid value column is read.
Imports System.Xml
Imports System.IO
Imports System.Globalization.CultureInfo
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Emits section elements and two totals as children of whatever element the caller currently
    ''' has open on textWriter. STRVAR is put before every element name, so with STRVAR = "P" a row
    ''' coded 80G becomes element PSection80G. strType chooses the value column:
    ''' "UsrDeductUndChapVIA" reads column 1 and "DeductUndChapVIA" reads column 2. Any other
    ''' strType writes no section elements, but both totals are still written as 0.
    ''' </summary>
    Private Sub WriteVIADeduction(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String, ByVal strType As String)
        Dim irow As Integer
        ' Running sum of the 80G, 80GGA, 80GGB and 80GGC amounts. It is written once as the
        ' TotPartBchapterVIA element.
        Dim mTotPartBChapterVIA As Integer = 0
        ' Running sum of every section from 80IA through 80LA. It is written once as the
        ' TotPartCchapterVIA element.
        Dim mTotPartCChapterVIA As Integer = 0
        ' Declared but never read or written below.
        Dim mRebate As Integer = 0
        ' Column 0 of each grid row holds the section code, and columns 1 and 2 hold the two
        ' alternative amounts.
        With sprDeduction_Sheet1
            ' Each section gets its own full pass over the rows, so the XML order follows this
            ' loop order and not the row order in the grid. Two rows with the same code both
            ' produce an element, and both are added to the total.
            For irow = 0 To .NonEmptyRowCount - 1
                ' Rows with an empty code are skipped, so blank lines inside the used range
                ' produce nothing.
                If .Cells(irow, 0).Text <> "" Then
                    ' The match is exact and case-sensitive, so a code with stray spaces or
                    ' lowercase letters is silently ignored. Trim on the name below cannot change
                    ' an exact match.
                    If .Cells(irow, 0).Text = "80G" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            ' Val reads only the leading numeric part of the cell, so empty or
                            ' non-numeric text writes 0. The Double result is converted to text
                            ' for the element value.
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 1).Value))
                            ' Adding Val's Double to an Integer narrows the sum back to Integer on
                            ' every addition. Fractional amounts are rounded at each step. For
                            ' example, rows of 5000 and 2000 give a total of 7000.
                            mTotPartBChapterVIA = mTotPartBChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            ' Same as the branch above, but reads the second amount column.
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 2).Value))
                            mTotPartBChapterVIA = mTotPartBChapterVIA + Val(.Cells(irow, 2).Value)

                        End If
                    End If
                End If
            Next irow

            ' Each remaining pass repeats the pattern of the 80G pass for one further code, in the
            ' order the elements must appear.
            For irow = 0 To .NonEmptyRowCount - 1
                If .Cells(irow, 0).Text <> "" Then
                    If .Cells(irow, 0).Text = "80GGA" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 1).Value))
                            mTotPartBChapterVIA = mTotPartBChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 2).Value))
                            mTotPartBChapterVIA = mTotPartBChapterVIA + Val(.Cells(irow, 2).Value)

                        End If
                    End If
                End If
            Next irow

            For irow = 0 To .NonEmptyRowCount - 1
                If .Cells(irow, 0).Text <> "" Then
                    If .Cells(irow, 0).Text = "80GGB" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 1).Value))
                            mTotPartBChapterVIA = mTotPartBChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 2).Value))
                            mTotPartBChapterVIA = mTotPartBChapterVIA + Val(.Cells(irow, 2).Value)
                        End If
                    End If
                End If
            Next irow

            For irow = 0 To .NonEmptyRowCount - 1
                If .Cells(irow, 0).Text <> "" Then
                    If .Cells(irow, 0).Text = "80GGC" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 1).Value))
                            mTotPartBChapterVIA = mTotPartBChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 2).Value))
                            mTotPartBChapterVIA = mTotPartBChapterVIA + Val(.Cells(irow, 2).Value)

                        End If

                    End If
                End If
            Next irow

            ' Written after all four 80G-family passes so the total follows its sections. It is
            ' emitted even when no such rows exist, which gives 0.
            textWriter.WriteElementString(STRVAR & "TotPartBchapterVIA", mTotPartBChapterVIA)
            ''Part C


            For irow = 0 To .NonEmptyRowCount - 1
                ' From here on, amounts go into the second total instead of the first.
                If .Cells(irow, 0).Text <> "" Then
                    ' The codes 80IA, 80IAB, 80IAC and 80IBA are each matched exactly, so a row
                    ' coded 80IAB is not picked up by the 80IA pass.
                    If .Cells(irow, 0).Text = "80IA" Then

                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 1).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 2).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 2).Value)
                        End If
                    End If
                End If
            Next irow


            For irow = 0 To .NonEmptyRowCount - 1
                If .Cells(irow, 0).Text <> "" Then
                    If .Cells(irow, 0).Text = "80IAB" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 1).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 2).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 2).Value)
                        End If
                    End If
                End If
            Next irow


            For irow = 0 To .NonEmptyRowCount - 1
                If .Cells(irow, 0).Text <> "" Then
                    If .Cells(irow, 0).Text = "80IAC" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 1).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 2).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 2).Value)
                        End If
                    End If
                End If
            Next irow

            For irow = 0 To .NonEmptyRowCount - 1
                If .Cells(irow, 0).Text <> "" Then
                    ' 80IBA is emitted before 80IB because the passes run in this fixed sequence.
                    If .Cells(irow, 0).Text = "80IBA" Then

                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 1).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 2).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 2).Value)

                        End If
                    End If
                End If
            Next irow


            For irow = 0 To .NonEmptyRowCount - 1
                If .Cells(irow, 0).Text <> "" Then
                    If .Cells(irow, 0).Text = "80IB" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            ' The element name here uses the cell text without Trim, but the exact
                            ' match above already rules out surrounding spaces.
                            textWriter.WriteElementString(STRVAR & "Section" & .Cells(irow, 0).Text, Val(.Cells(irow, 1).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & .Cells(irow, 0).Text, Val(.Cells(irow, 2).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 2).Value)
                        End If
                    End If
                End If
            Next irow

            For irow = 0 To .NonEmptyRowCount - 1
                If .Cells(irow, 0).Text <> "" Then
                    ' Two different grid codes feed the same element. A grid holding both an
                    ' 80IC/80IE row and an 80IC row writes Section80IC twice and adds both amounts
                    ' to the total.
                    If .Cells(irow, 0).Text = "80IC/80IE" Or .Cells(irow, 0).Text = "80IC" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            ' The element name is fixed rather than built from the cell text,
                            ' because the slash in "80IC/80IE" would otherwise end up in the XML
                            ' element name.
                            textWriter.WriteElementString(STRVAR & "Section80IC", Val(.Cells(irow, 1).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section80IC", Val(.Cells(irow, 2).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 2).Value)
                        End If
                    End If
                End If
            Next irow

            ' 80ID is matched on its own, and its amount goes into the second total like the
            ' others in this group.
            For irow = 0 To .NonEmptyRowCount - 1
                If .Cells(irow, 0).Text <> "" Then
                    If .Cells(irow, 0).Text = "80ID" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 1).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 2).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 2).Value)
                        End If
                    End If
                End If
            Next irow

            For irow = 0 To .NonEmptyRowCount - 1
                If .Cells(irow, 0).Text <> "" Then
                    ' Matching is exact, so this pass does not match 80JJAA rows. The next pass
                    ' handles those separately.
                    If .Cells(irow, 0).Text = "80JJA" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & .Cells(irow, 0).Text, Val(.Cells(irow, 1).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & .Cells(irow, 0).Text, Val(.Cells(irow, 2).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 2).Value)
                        End If
                    End If
                End If
            Next irow

            For irow = 0 To .NonEmptyRowCount - 1
                If .Cells(irow, 0).Text <> "" Then
                    ' Written after 80JJA, so the two similar codes always appear in that order.
                    If .Cells(irow, 0).Text = "80JJAA" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 1).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 2).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 2).Value)
                        End If
                    End If
                End If
            Next irow

            ' 80LA is the last section scanned before the second total is written.
            For irow = 0 To .NonEmptyRowCount - 1
                If .Cells(irow, 0).Text <> "" Then
                    If .Cells(irow, 0).Text = "80LA" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 1).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(.Cells(irow, 0).Text), Val(.Cells(irow, 2).Value))
                            mTotPartCChapterVIA = mTotPartCChapterVIA + Val(.Cells(irow, 2).Value)
                        End If
                    End If
                End If
            Next irow
            ' Written after every section in the second group, including when none matched, in
            ' which case the value is 0.
            textWriter.WriteElementString(STRVAR & "TotPartCchapterVIA", mTotPartCChapterVIA)

        End With


    End Sub

End Class
