' Builds XML for the deduction sections by reading section codes and amounts from the form's
' sprDeduction_Sheet1 grid and writing one element per matching row through a caller-supplied
' XmlTextWriter. Sections come out in a fixed code order, with each code found by its own full
' scan of the grid, so the XML order does not follow the row order on screen. Rows for 80G, 80GGA,
' 80GGB and 80GGC are summed into one total, written as TotPartBchapterVIA. Rows for 80IA through
' 80PA are summed into a second total, written as TotPartCchapterVIA. The value of strType picks
' which amount column is read, and every element name starts with the STRVAR prefix.
Imports System.IO
Imports System.Xml
Imports System.Windows.Forms

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    'XML Generate Function
    Private Sub WriteVIADeduction(ByRef textWriter As XmlTextWriter, _
                           ByVal STRVAR As String, ByVal strType As String)
        ' Elements are written at the writer's current position, so the caller must open the
        ' enclosing element before this call and close it afterwards. Running totals are Integer
        ' while Val returns Double, so each sum is converted back to Integer on assignment. A
        ' total above Integer.MaxValue raises an OverflowException, and fractional amounts are
        ' rounded: 10.5 enters the total as 10 (banker's rounding), even though the element itself
        ' shows 10.5.
        Dim I As Integer, TotalAmount As Integer
        Dim TotalPartBchapterVIA As Integer
        Dim TotalPartCchapterVIA As Integer
        ' Totals start at zero, so an empty grid, or a strType matching neither known value, still
        ' writes both total elements with 0.
        TotalAmount = 0
        TotalPartBchapterVIA = 0
        TotalPartCchapterVIA = 0
        'XML Writing with proper tags
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                ' The match is exact and case-sensitive on the untrimmed cell text, so " 80G" or
                ' "80g" is skipped. That means the Trim in the element name never changes anything
                ' for a matched row.
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80G" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        ' Val reads only the leading numeric part of the text, so "1,000" becomes
                        ' 1 and a blank or non-numeric cell becomes 0. The Double is written as
                        ' its string form, for example 1500 becomes "1500".
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        ' If the grid holds two 80G rows, both are written as separate Section80G
                        ' elements and both are added to the total.
                        TotalAmount = Val(TotalAmount) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalAmount = Val(TotalAmount) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I
        ' Each later loop rescans the whole grid for just one code. The XML order is therefore
        ' 80G, 80GGA, 80GGB, 80GGC whatever order the rows are in.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80GGA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        TotalAmount = Val(TotalAmount) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalAmount = Val(TotalAmount) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I

        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80GGB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        TotalAmount = Val(TotalAmount) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalAmount = Val(TotalAmount) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I

        ' Worked example with STRVAR "X" and strType "DeductUndChapVIA", using rows 80G (col2
        ' 800), 80GGC (col2 200) and 80IA (col2 4000). The output is XSection80G=800,
        ' XSection80GGC=200, XTotPartBchapterVIA=1000, XSection80IA=4000,
        ' XTotPartCchapterVIA=4000.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80GGC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        TotalAmount = Val(TotalAmount) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalAmount = Val(TotalAmount) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I
        ' This total covers only the four rows scanned above. It is written before any 80IA-group
        ' element, so it sits between the two groups in the output.
        textWriter.WriteElementString(STRVAR & "TotPartBchapterVIA", TotalAmount)

        ' From here on, matched amounts go into TotalPartBchapterVIA, which is the value written
        ' at the end as the TotPartCchapterVIA element.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80IA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I

        ' The codes 80IA, 80IAB and 80IAC each need an exact match, so an 80IA row is never
        ' counted under 80IAB or 80IAC, and the reverse is also true.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80IAB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80IAC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I

        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80IBA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I
        ' 80IB is scanned after 80IBA. Its element therefore follows Section80IBA in the output.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80IB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        ' The name is built without Trim. Because the matched text is exactly
                        ' "80IB", the element is still XSection80IB under the prefix, the same as
                        ' if Trim were applied.
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(I, 0).Text, Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(I, 0).Text, Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I

        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                ' Either label, "80IC/80IE" or "80IC", produces the same element. If both rows are
                ' present, two Section80IC elements are written and both amounts are added.
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80IC/80IE" Or sprDeduction_Sheet1.Cells(I, 0).Text = "80IC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        ' The fixed name is used instead of the cell text because a slash is not a
                        ' legal character in an XML element name. For example, a "80IC/80IE" row
                        ' with 500 in column 1 yields Section80IC=500.
                        textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                ' "80JJA" and "80JJAA" are separate exact matches, so neither row is picked up by
                ' the other's loop.
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80JJA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(I, 0).Text, Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(I, 0).Text, Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80JJAA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                ' 80LA follows the same column choice and summing as the other codes in this
                ' group.
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80LA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                ' 80PA is the last code scanned. Its element is therefore the final section
                ' element before the closing total.
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80PA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        TotalPartBchapterVIA = Val(TotalPartBchapterVIA) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next I
        ' Sums every matched amount from 80IA through 80PA. The value is written after all of
        ' those section elements, so it is the last element this method produces.
        textWriter.WriteElementString(STRVAR & "TotPartCchapterVIA", TotalPartBchapterVIA)
    End Sub
End Class
