' Turns the rows of the deduction grid sprDeduction_Sheet1 into XML elements written through an
' XmlTextWriter that the caller passes in, as part of the partial form class frmITR416.
' WriteVIADeduction scans the grid once for each deduction code, in a fixed order. For each
' matching row it writes one element, taking the amount from column 1 or column 2 depending on
' strType, and it keeps three running totals that it writes after their groups. Element names
' start with the STRVAR prefix from the caller, so the same routine can fill parts of the XML with
' different prefixes. A runtime error stops the writing, leaves what was already written in the
' writer, and is handed to ClsError.
#Region "Imports"
Imports System.Xml
Imports System.IO
Imports System.Net.Mail
Imports Microsoft.Office.Interop
Imports System.Math
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
#End Region

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

#Region "Loading Schedules"

#Region "Function to Write VI A Deduction Items"
    ''' <summary>
    ''' Writes the elements at the writer's current position, so they land inside whatever element
    ''' the caller has open. strType picks the amount column: "UsrDeductUndChapVIA" reads column 1
    ''' and "DeductUndChapVIA" reads column 2. With any other value no Section element is written,
    ''' but the three totals are still written as 0. Example: with prefix "p", strType
    ''' "UsrDeductUndChapVIA" and a row whose column 0 is "80C" and column 1 is 150000, the element
    ''' pSection80C is written with text 150000, and 150000 is added to the Part B total.
    ''' </summary>
    Private Sub WriteVIADeduction(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String, ByVal strType As String)
        ' A runtime error anywhere below jumps to ErrHandler. That includes overflow of an Integer
        ' total or a failure inside the writer. Elements written before the error stay in the
        ' writer, so the XML the caller is building is left part-written.
        On Error GoTo ErrHandler

        ' Row index shared by every scan below; each For resets it to 0, so no scan depends on
        ' where the previous one stopped.
        Dim SchNextRecord As Integer
        ' Sum of the amounts written for 80C through 80GGC; it is written as TotPartBchapterVIA as
        ' soon as the 80GGC scan ends.
        Dim intTotPartBchapterVIA As Integer = 0
        ' Sum of the amounts written for 80IA through 80RRB. 80JJAA is included only when the
        ' assessment-year check lets its scan run.
        Dim intTotPartCchapterVIA As Integer = 0
        ' Sum of the 80TTA and 80U amounts only; it is written under the name
        ' TotPartCAandDchapterVIA at the end.
        Dim intTotPartDchapterVIA As Integer = 0

        'Write Section80C and TotPartBchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Each scan runs from row 0 to NonEmptyRowCount - 1. An empty grid gives no
            ' iterations, so no Section element is written and every total stays 0. Rows with a
            ' blank code cell are passed over before any comparison.
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' Matching is plain string equality on the cell text, so a code typed with a
                ' leading or trailing space, such as " 80C", matches no scan and is silently left
                ' out of the XML and the totals.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80C" Then
                    ' strType is tested inside every matching row rather than once up front, so
                    ' the same column choice holds for every section and every total.
                    If strType = "UsrDeductUndChapVIA" Then
                        ' Val reads only the leading number of the cell value. An empty cell gives
                        ' 0, so the element is still written, with text 0. A text value such as
                        ' "1,50,000" stops at the first comma and yields 1. The Trim in the name
                        ' changes nothing here, because the row only matched when its text was
                        ' exactly "80C".
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        ' Val returns a Double, and storing the sum back into the Integer total
                        ' rounds it to a whole number at each addition. A sum past
                        ' Integer.MaxValue raises an overflow that goes to ErrHandler.
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        ' Column 2 is used instead of column 1; the other amount column is never
                        ' read for this strType.
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        ' The same cell is parsed a second time with Val, so the total always
                        ' equals the sum of the values just written, apart from Integer rounding.
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80CCC and TotPartBchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' The output order follows these fixed scans, not the grid. If 80CCC sits above 80C in
            ' the grid, Section80C is still written first, because the 80C scan finishes over all
            ' rows before this one starts.
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' Every scan walks all rows. Two rows coded 80CCC therefore produce two
                ' Section80CCC elements, and both amounts enter the Part B total; for example,
                ' 10000 and 5000 add 15000.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80CCC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80CCDEmployeeOrSE and TotPartBchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' The whole code "80CCDEmployeeOrSE" must appear exactly in column 0, with this
                ' capitalisation, for the row to be picked up.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80CCDEmployeeOrSE" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80CCD1B and TotPartBchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' A row counts toward the Part B total only if its code matches one of these
                ' scans. Codes not named in any scan are ignored entirely.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80CCD1B" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80CCDemployer and TotPartBchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' The match is on "80CCDEmployer" with a capital E, and the element name comes
                ' from the cell text, giving Section80CCDEmployer.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80CCDEmployer" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80CCG and TotPartBchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80CCG" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80D and TotPartBchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' Like every scan, this one adds to the Part B total only through the matching
                ' row's amount cell. A row with a code but a non-numeric amount still writes an
                ' element, and Val turns that amount into 0.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80D" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80DD and TotPartBchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80DD" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80DDB and TotPartBchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80DDB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80E and TotPartBchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' The element text is the Double from Val turned into a string, so a cell holding
                ' 2500.5 is written as 2500.5. The Integer total rounds it to 2500, because
                ' banker's rounding takes .5 to the even neighbour.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80E" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80G and TotPartBchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80G" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80GG and TotPartBchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80GG" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80GGC and TotPartBchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' Last scan feeding the Part B total; nothing after this point adds to
                ' intTotPartBchapterVIA.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80GGC" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartBchapterVIA = intTotPartBchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        ' Written once, after all Part B sections and before any Part C section, so the total
        ' element sits between the two groups. Example: 80C 150000 plus 80D 25000 gives 175000.
        textWriter.WriteElementString(STRVAR & "TotPartBchapterVIA", intTotPartBchapterVIA)

        'Write Section80IA and TotPartCchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' Part C begins here, with its own accumulator; amounts from here on no longer
                ' change the Part B total already written.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80IA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80IAB and TotPartCchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80IAB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80IB and TotPartCchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80IB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        ' This scan builds the name without Trim. The result is the same as in the
                        ' other scans, because only text exactly equal to "80IB" gets here, and it
                        ' becomes Section80IB.
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text, Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text, Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80IC/80IE and TotPartCchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' Three spellings are accepted for one deduction. A grid holding both an "80IC"
                ' row and an "80IE" row writes two Section80IC elements and adds both amounts to
                ' Part C.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80IC/80IE" Or sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80IC" Or sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80IE" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        ' The element name is a fixed literal rather than the cell text, so the
                        ' combined code "80IC/80IE", slash included, never becomes part of an
                        ' element name.
                        textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80ID and TotPartCchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80ID" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80JJA and TotPartCchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80JJA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80JJAA and TotPartCchapterVIA
        If strAY >= "2016-17" Then
            ' This scan runs only when strAY compares as greater than or equal to "2016-17". That
            ' is a character-by-character string comparison: "2017-18" passes, while "2015-16"
            ' skips the scan, so 80JJAA rows are neither written nor added to Part C for earlier
            ' years. The comparison gives correct year order only while strAY keeps the same
            ' "yyyy-yy" shape.
            For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                    ' Inside the year check the matching works exactly as in the other scans, so
                    ' the rules on duplicates, blanks and exact text apply here too.
                    If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80JJAA" Then
                        If strType = "UsrDeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                            intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                        ElseIf strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                            intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                        End If
                    End If
                End If
            Next SchNextRecord
        End If

        'Write Section80QQB and TotPartCchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' Every Part C scan adds to intTotPartCchapterVIA only; the Part B total written
                ' earlier is not revisited.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80QQB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80RRB and TotPartCchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' Last scan feeding the Part C total.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80RRB" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartCchapterVIA = intTotPartCchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord
        ' Written after 80RRB, so it covers 80IA through 80RRB, plus 80JJAA when the year check
        ' passed. Example: 80IA 40000 plus 80QQB 3000 gives 43000.
        textWriter.WriteElementString(STRVAR & "TotPartCchapterVIA", intTotPartCchapterVIA)

        'Write Section80TTA and TotPartDchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' Part D starts; only this scan and the 80U scan add to intTotPartDchapterVIA.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80TTA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartDchapterVIA = intTotPartDchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartDchapterVIA = intTotPartDchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        'Write Section80U and TotPartDchapterVIA
        For SchNextRecord = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text <> "" Then
                ' The 80U element is the last Section element this routine writes.
                If sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text = "80U" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value))
                        intTotPartDchapterVIA = intTotPartDchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 1).Value)
                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(SchNextRecord, 0).Text), Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value))
                        intTotPartDchapterVIA = intTotPartDchapterVIA + Val(sprDeduction_Sheet1.Cells(SchNextRecord, 2).Value)
                    End If
                End If
            End If
        Next SchNextRecord

        ' The value is the Part D sum alone. The Part B and Part C totals are not added in, even
        ' though the element name contains "CAandD". Example: 80TTA 10000 plus 80U 75000 writes
        ' 85000.
        textWriter.WriteElementString(STRVAR & "TotPartCAandDchapterVIA", intTotPartDchapterVIA)

' Reached both on normal completion and by Resume after an error, so the routine always leaves
' through this single exit.
ExitProc:
        Exit Sub
ErrHandler:
        ' The form and routine name are passed as context to the logger before errors are
        ' reported.
        Call ClsError.LogError("frmITR416 - WriteVIADeduction")
        ClsError.ReportErrors()
        ' Resume ExitProc clears the error and returns normally, so no exception reaches the
        ' caller. The caller carries on with a writer that may hold only part of these elements.
        Resume ExitProc
    End Sub
#End Region
#End Region

End Class
