' Writes deduction amounts from the sprDeduction_Sheet1 grid as XML elements into a writer the
' caller supplies, with one element for each matching row and a running total for each of two
' groups of section codes. The grid is scanned once for each section code, in a fixed order, so
' the elements come out grouped by code in that order whatever the row order in the grid. The
' first four codes feed the TotPartBchapterVIA element, written straight after them. The remaining
' codes feed TotPartCchapterVIA, written last. The strType argument decides which amount column is
' read. On any runtime error the failure is logged and reported, and the method returns without
' raising.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports System.Xml
Imports System.IO
Imports System.Drawing.Printing
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' STRVAR is put in front of every element name, so "Section80G" becomes STRVAR followed by
    ''' "Section80G". strType must be exactly "UsrDeductUndChapVIA", which reads column 1, or
    ''' "DeductUndChapVIA", which reads column 2. Any other value writes only the two total
    ''' elements, each with the value 0.
    ''' </summary>
    Private Sub WriteVIADeduction(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String, ByVal strType As String)
        ' Any error jumps to ErrHandler, but elements already written stay in the writer, so its
        ' output can be left part-finished.
        On Error GoTo ErrHandler

        ' The totals are Integer while Val returns Double. With Option Strict Off each sum is
        ' rounded back to Integer on assignment, using banker's rounding. For example, 0 + 2.5
        ' gives 2, and 2 + 2.5 = 4.5 gives 4. A sum beyond the Integer range raises an overflow,
        ' which goes to the handler.
        Dim DeducVIATotalPartB As Integer
        Dim DeducVIATotalPartC As Integer
        Dim iCtr As Integer

        DeducVIATotalPartB = 0
        DeducVIATotalPartC = 0
        ' Only rows up to NonEmptyRowCount - 1 are visited, and an empty grid skips the loop.
        ' Blank rows inside that range are filtered out by the text check on the next line.
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                ' The match is on the exact cell text, with no trimming. A cell holding " 80G" is
                ' ignored, even though Trim is applied later when the element name is built.
                If sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80G" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        ' Val reads only the leading numeric part of the cell, so "1500abc"
                        ' becomes 1500 and empty or non-numeric text becomes 0. If several rows
                        ' carry the same code, each writes its own element and each adds to the
                        ' total.
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))
                        DeducVIATotalPartB = DeducVIATotalPartB + Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        ' Same as the branch above, but the amount comes from column 2 instead of
                        ' column 1.
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                        DeducVIATotalPartB = DeducVIATotalPartB + Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value)
                    End If
                End If
            End If
        Next
        ' Each code has its own full pass over the grid, which is what groups the output by code
        ' rather than by row.
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80GGA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))
                        DeducVIATotalPartB = DeducVIATotalPartB + Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                        DeducVIATotalPartB = DeducVIATotalPartB + Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value)
                    End If
                End If
            End If
        Next
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80GGB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))
                        DeducVIATotalPartB = DeducVIATotalPartB + Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                        DeducVIATotalPartB = DeducVIATotalPartB + Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value)
                    End If
                End If
            End If
        Next
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80GGC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))
                        DeducVIATotalPartB = DeducVIATotalPartB + Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                        DeducVIATotalPartB = DeducVIATotalPartB + Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value)
                    End If
                End If
            End If
        Next
        ' The part B total is always written after the 80G to 80GGC elements, even when no row
        ' matched and it stays 0.
        textWriter.WriteElementString(STRVAR + "TotPartBchapterVIA", DeducVIATotalPartB)

        ' From here on, amounts build up in the part C total instead.
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80IA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value)
                    End If
                End If
            End If
        Next
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80IAB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value)
                    End If
                End If
            End If
        Next
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80IB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        ' No Trim here, but the exact match above guarantees the text has no
                        ' surrounding spaces, so the element name is the same as it would be with
                        ' Trim.
                        textWriter.WriteElementString(STRVAR + "Section" + sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value)
                    End If
                End If
            End If
        Next
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                ' Both "80IC/80IE" and "80IC" rows write an element with the fixed name
                ' Section80IC rather than a name built from the cell text. If both codes appear,
                ' two Section80IC elements are written and both amounts count toward part C.
                If sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80IC/80IE" Or sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80IC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section80IC", Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section80IC", Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value)
                    End If
                End If
            End If
        Next
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80ID" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value)
                    End If
                End If
            End If
        Next
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80JJA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        ' As with 80IB, the name is built from the untrimmed text, which the exact
                        ' match at the check above already makes equal to "80JJA".
                        textWriter.WriteElementString(STRVAR + "Section" + sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value)
                    End If
                End If
            End If
        Next
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80JJAA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value)
                    End If
                End If
            End If
        Next
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80LA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR + "Section" + Trim(sprDeduction_Sheet1.Cells(iCtr, 0).Text), Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                        DeducVIATotalPartC = DeducVIATotalPartC + Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value)
                    End If
                End If
            End If
        Next
        ' Written last, after every part C code has been scanned, so it covers 80IA through 80LA
        ' in any strType that matched.
        textWriter.WriteElementString(STRVAR + "TotPartCchapterVIA", DeducVIATotalPartC)

' Both the normal path and the error path end here. After Resume there is no error state left to
' pass to the caller.
RESUMEHERE:
        Exit Sub
ErrHandler:
        ' Logs a label that identifies this form and method, then has the error reported.
        ClsError.LogError("frmITR6 - WriteVIADeduction")
        ClsError.ReportErrors()
        ' Resume clears the error and continues at RESUMEHERE, so the caller goes on with the same
        ' writer. That writer may be missing later elements and either total element.
        Resume RESUMEHERE

    End Sub

End Class
