' Builds the Chapter VI-A deduction entries of the XML return from the deduction grid. For each
' section code in a fixed list, it scans the grid rows, writes one element per matching row, and
' adds the amount to a group total. The strType argument decides which grid column supplies the
' amounts, and STRVAR is prepended to every element name. Sections 80G to 80GGC form one group,
' totalled in TotPartBchapterVIA. Sections 80IA to 80LA form a second group, totalled in
' TotPartCchapterVIA at the end. Output order is therefore set by the code rather than by the
' grid's row order, and elements land wherever the caller's writer currently stands.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Imports System.IO

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

#Region "Deduction Chapter VI-A"
    ''' <summary>
    ''' Each section gets its own full pass over rows 0 to NonEmptyRowCount - 1. A code entered on
    ''' several rows yields one element per row, all added to the group total, and a code with no
    ''' row yields no element. With a strType other than the two recognised values, no section
    ''' element is written, yet both total elements are still emitted with 0.
    ''' </summary>
    Private Sub WriteVIADeduction(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String, ByVal strType As String)
        ' Any runtime error, such as an Integer overflow while summing, jumps to ERR1. Elements
        ' already written stay in the writer, and any total element not yet reached is not
        ' written.
        On Error GoTo ERR1
        Dim intCount As Integer
        ' Running total for 80G, 80GGA, 80GGB and 80GGC. It is an Integer, so under Option Strict
        ' Off each Double sum from Val is converted back on assignment and fractions are rounded
        ' at every step. For example, 1000 plus 250.5 gives 1250, because the conversion rounds
        ' halves to even.
        Dim lngTotAmtVIA As Integer = 0
        ' Running total for 80IA through 80LA, later written as TotPartCchapterVIA.
        Dim lngTotAmtVIA1 As Integer = 0
        Dim lngTotAmtVIA2 As Integer = 0

        '80G
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Rows with a blank section code are skipped before the code comparison.
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                ' The match is plain string equality with no trimming, so a code typed with stray
                ' spaces matches no section. Since a row's text can equal only one code, each row
                ' is counted at most once.
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80G" Then
                    ' UsrDeductUndChapVIA takes the amount from column 1 and DeductUndChapVIA from
                    ' column 2. Every section block below repeats this same choice.
                    If strType = "UsrDeductUndChapVIA" Then
                        ' The element name is STRVAR, then Section, then the code, for example
                        ' STRVAR & "Section80G". Val turns the cell value into a number, with text
                        ' that does not start with a number giving 0. That Double is implicitly
                        ' converted to the element text, so a fraction is written as entered while
                        ' the total is rounded.
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        ' Val of the Integer total returns it as a Double. The sum is converted
                        ' back to Integer on assignment, which raises an overflow error beyond the
                        ' Integer range.
                        lngTotAmtVIA = Val(lngTotAmtVIA) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        ' Same element name as the branch above; only the amount source, column 2,
                        ' differs.
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA = Val(lngTotAmtVIA) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        '80GGA
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80GGA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        lngTotAmtVIA = Val(lngTotAmtVIA) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA = Val(lngTotAmtVIA) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        '80GGB
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80GGB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        lngTotAmtVIA = Val(lngTotAmtVIA) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA = Val(lngTotAmtVIA) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        '80GGC
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80GGC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        lngTotAmtVIA = Val(lngTotAmtVIA) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA = Val(lngTotAmtVIA) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        ' Written after all four first-group sections even when none matched, giving 0 in that
        ' case.
        textWriter.WriteElementString(STRVAR & "TotPartBchapterVIA", CStr(lngTotAmtVIA))

        '80IA
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                ' From here on, amounts go to lngTotAmtVIA1, so these sections cannot change
                ' TotPartBchapterVIA, which has already been written.
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80IA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        '80IAB
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80IAB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        '80IAC
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80IAC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        '80IBA
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80IBA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        '80IB
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80IB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        ' The code is used here without Trim, which produces the same name, since
                        ' this line is reached only when the text equals 80IB exactly.
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(intCount, 0).Text, Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(intCount, 0).Text, Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        '80IC
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                ' Both the combined label 80IC/80IE and plain 80IC are accepted, and both are
                ' written under the fixed name Section80IC, because a slash is not a valid XML
                ' name character. If the grid holds both labels, two Section80IC elements result.
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80IC/80IE" Or sprDeduction_Sheet1.Cells(intCount, 0).Text = "80IC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        '80ID
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80ID" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        '80JJA
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                ' Exact matching keeps 80JJAA rows out of this pass; they are picked up only by
                ' the next block.
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80JJA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(intCount, 0).Text, Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(intCount, 0).Text, Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        '80JJAA
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80JJAA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        '80LA
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80LA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 1).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(intCount, 0).Text), Val(sprDeduction_Sheet1.Cells(intCount, 2).Value))
                        lngTotAmtVIA1 = Val(lngTotAmtVIA1) + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)
                    End If
                End If
            End If
        Next intCount

        ' Second-group total, written last. Like the first, it reads 0 when no row matched or
        ' strType was not recognised.
        textWriter.WriteElementString(STRVAR & "TotPartCchapterVIA", CStr(lngTotAmtVIA1))

' Shared exit for the normal path and for Resume after an error.
ExitHandler:
        Exit Sub
ERR1:
        ' The location string identifies this method in the error log before ClsError reports the
        ' collected errors.
        Call ClsError.LogError("frmITR616 - WriteVIADeduction")
        Call ClsError.ReportErrors()
        ' Resume clears the error state and leaves through ExitHandler without rethrowing, so the
        ' caller continues as after a normal return, with whatever was written so far.
        Resume ExitHandler
    End Sub
#End Region
End Class
