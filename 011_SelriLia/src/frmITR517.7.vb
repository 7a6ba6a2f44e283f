' Writes the Chapter VIA deduction amounts from the deduction grid sprDeduction_Sheet1 as XML
' elements, for the partial form class frmITR517. WriteVIADeduction writes into a writer that the
' caller supplies, at that writer's current position. It adds a name prefix to every element and
' uses a type string to choose which grid column supplies the amounts. It scans the grid once per
' section code in a fixed order, writing one element per matching row. It keeps two running
' totals: one is written after 80G and 80GGC, the other after the remaining sections. Errors are
' logged and reported rather than raised, so a caller cannot tell when output stopped early.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Xml
Imports System.IO
Imports VB = Microsoft.VisualBasic
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Form-level XML writer. WriteVIADeduction has a parameter with the same name, which hides
    ''' this field inside that method, so the method writes only to the writer it is given.
    ''' </summary>
    Dim textWriter As XmlTextWriter

    ''' <summary>
    ''' Element order comes from the order of the loops, not the order of the grid rows: a grid that
    ''' lists 80P above 80G still writes Section80G first. With strType "UsrDeductUndChapVIA"
    ''' amounts come from column 1, and with "DeductUndChapVIA" they come from column 2. With any
    ''' other strType, no section elements are written, but both total elements are still written
    ''' with 0.
    ''' </summary>
    Private Sub WriteVIADeduction(ByRef textWriter As XmlTextWriter, STRVAR As String, ByVal strType As String)
        ' The handler covers every loop and every writer call below, so a failure at any point
        ' ends the method through ErrHand.
        On Error GoTo ErrHand
        Dim i As Integer
        ' Part B running total, covering only 80G and 80GGC. Val returns a Double, and under
        ' Option Strict Off each sum is rounded back to Integer. For example, 1000 plus 2500.5
        ' gives 3500.5, which is stored as 3500 because rounding goes to the even number. The
        ' section elements themselves keep the unrounded amounts.
        Dim TotDeduction As Integer = 0
        ' Part C running total for every section from 80IA through 80P. It is rounded to Integer
        ' after each addition in the same way as TotDeduction.
        Dim TotDeductionIA As Integer = 0
        Dim TotDeductionI As Integer = 0
        'VIA 1.B.Chapter VIA Deduction

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Rows with no section code in column 0 are skipped, so blank rows inside the grid's
            ' used range write nothing.
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                ' The comparison is exact, so a code typed with extra spaces is not picked up.
                ' Each matching row writes its own element and adds to the total, so two 80G rows
                ' give two Section80G elements.
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80G" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        ' The element name is the prefix, then "Section", then the code, so prefix
                        ' "P" with code "80G" gives "PSection80G". Val reads only the leading
                        ' number of the cell, so the text "1,500" becomes 1 and non-numeric text
                        ' becomes 0.
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                        ' The same Val value that was just written is added, so the total matches
                        ' the written elements apart from rounding to Integer.
                        TotDeduction = Val(TotDeduction) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                        TotDeduction = Val(TotDeduction) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                    End If
                End If
            End If
        Next i

        ' This second pass for 80GGC adds to the same Part B total, so 80GGC elements always
        ' follow every 80G element.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80GGC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                        TotDeduction = Val(TotDeduction) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                        TotDeduction = Val(TotDeduction) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                    End If
                End If
            End If
        Next i

        ' This total is written after both Part B passes and before any Part C pass. Moving a
        ' later loop above this line would leave its section out of this element. For example, 80G
        ' 1000 and 80GGC 500 give 1500 here.
        textWriter.WriteElementString(STRVAR & "TotPartBchapterVIA", TotDeduction)

        ' Part C starts here. From this point every pass adds to TotDeductionIA instead of
        ' TotDeduction.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80IA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                        TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                        TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                    End If
                End If
            End If
        Next i

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80IAB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                        TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                        TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                    End If
                End If
            End If
        Next i

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80IB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        ' No Trim is applied to the code here. The exact match above already rules
                        ' out surrounding spaces, so the element name is the same as in the
                        ' trimmed passes.
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                        TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                        TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                    End If
                End If
            End If
        Next i

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                ' Rows coded "80IC/80IE" and rows coded "80IC" are both written under the fixed
                ' name Section80IC. A grid holding one of each produces two Section80IC elements,
                ' and both amounts are counted in the total.
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80IC/80IE" Or sprDeduction_Sheet1.Cells(i, 0).Text = "80IC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                        TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                        TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                    End If
                End If
            End If
        Next i
        ' This branch changes only the order of three sections. For "DeductUndChapVIA" the order
        ' is 80ID, 80JJA, 80JJAA; for any other type it is 80JJA, 80JJAA, 80ID. In both cases the
        ' same rows feed the total. Inside this branch strType is "DeductUndChapVIA", so the
        ' column 2 path is the one taken.
        If strType = "DeductUndChapVIA" Then
            For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(i, 0).Text = "80ID" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                            TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                            TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                        End If
                    End If
                End If
            Next i
            For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(i, 0).Text = "80JJA" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                            TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                            TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                        End If
                    End If
                End If
            Next i
            For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(i, 0).Text = "80JJAA" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                            TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                            TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                        End If
                    End If
                End If
            Next i
        Else
            ' Here strType is not "DeductUndChapVIA", so only "UsrDeductUndChapVIA" writes
            ' anything, reading column 1; any other type passes through these loops without
            ' output.
            For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(i, 0).Text = "80JJA" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                            TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                            TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                        End If
                    End If
                End If
            Next i
            For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(i, 0).Text = "80JJAA" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                            TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                            TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                        End If
                    End If
                End If
            Next i
            ' 80ID comes last among the three sections in this ordering, after 80JJAA.
            For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(i, 0).Text = "80ID" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                            TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                            TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                        End If
                    End If
                End If
            Next i
        End If
        ' 80LA and then 80P follow in both orderings, so they are always the last section elements
        ' before the Part C total.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80LA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                        TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                        TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                    End If
                End If
            End If
        Next
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80P" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                        TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                        TotDeductionIA = Val(TotDeductionIA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                    End If
                End If
            End If
        Next

        ' The Part C total is written last, after every Part C element. For example, 80IA 200 and
        ' 80P 300 give 500. When no rows match, it is still written as 0.
        textWriter.WriteElementString(STRVAR & "TotPartCchapterVIA", TotDeductionIA)

' Normal exit, and also the target that the error handler resumes to.
ErrExit:
        Exit Sub
' A runtime error in any loop or writer call jumps here. Elements already written stay in the
' writer, and everything after the failing step is not written, including either total.
ErrHand:
        ' Records the error under this fixed label before the user-facing report.
        LogError("frmITR516 - WriteVIADeduction")
        ReportErrors()
        ' Resume clears the error state and leaves through ErrExit, so the caller sees a normal
        ' return.
        Resume ErrExit
    End Sub
End Class
