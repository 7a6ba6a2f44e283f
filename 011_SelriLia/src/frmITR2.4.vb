' Writes one deduction schedule as an XML fragment from the deduction grid, sprDeduction_Sheet1,
' and two total text boxes. GenerateScheduleVIA opens an outer element and fills two child blocks.
' The first block takes amounts mostly from grid column 1 and ends with txtTotalDeduction. The
' second takes every amount from column 2 and ends with txtTotalDeductionAllowable. Each section
' code is looked up in its own loop over the grid, in a fixed order, so the element order in the
' XML follows the loop order, not the grid's row order. The caller supplies an open writer; the
' method opens three elements and closes the same three.
#Region "Imports"
Imports System.IO
Imports System.Data.OleDb
Imports System.Xml
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Net.Mail


#End Region

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects textWriter to sit where an element may start. It writes into that writer and never
    ''' replaces it. STRVAR is put in front of every element name written here, including the
    ''' generated Section names and both totals, so the prefix passed in must be valid at the start
    ''' of an XML name.
    ''' </summary>
    Private Sub GenerateScheduleVIA(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' Outer wrapper; it stays open until the final WriteEndElement, so both child blocks nest
        ' inside it.
        textWriter.WriteStartElement(STRVAR & "ScheduleVIA")
        ' First child block. It holds one element per matching grid row, then a total, and is
        ' closed before the second block opens.
        textWriter.WriteStartElement(STRVAR & "UsrDeductUndChapVIA")
        Dim j As Integer
        ' Rows are scanned from 0 to NonEmptyRowCount - 1. When that count is zero, no loop body
        ' in this method runs, and each block contains only its total element.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' This blank test sits before the exact, case-sensitive comparison below. A code cell
            ' holding "80c" or "80C " matches nothing, so that row is never written.
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80C" Then
                    ' The element name is built from the cell text itself, so code "80C" yields
                    ' STRVAR & "Section80C". Val reads only the leading numeric characters of the
                    ' value: a cell holding "12,000" gives 12 because parsing stops at the comma,
                    ' and "abc" gives 0. The resulting Double is turned into the element's text.
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next
        ' Every loop scans the whole grid for one code. If two rows carry the same code, two
        ' elements with the same name are written, in row order.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80CCC" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next
        ' A grid code that appears in none of these loops, for example a row typed as "80X", never
        ' reaches the XML, though it may still count toward the total text box.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80CCDEmployeeOrSE" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next

        ' Unlike the loops around it in this first block, this loop's write reads column 2. The
        ' 80CCD1B element in the first block therefore carries the same number as the 80CCD1B
        ' element in the second block.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80CCD1B" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next

        ' Moving any of these loops changes where its element appears inside the block. Each
        ' code's element comes out after all elements of the codes whose loops run earlier.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80CCDEmployer" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next
        ' Same pattern for 80D: the exact match on column 0, then Val of column 1 as the element
        ' text.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80D" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next

        ' Grid rows may hold codes in any order. Only this loop sequence decides that 80DD follows
        ' 80D in the output.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80DD" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80DDB" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next
        ' The work grows with rows times codes, since each of these loops walks every row again.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80E" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next

        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80EE" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next

        ' The 80G, 80GG, 80GGA and 80GGC loops each compare the whole string exactly. "80G" does
        ' not match a row coded "80GG", so each row feeds only its own element.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80G" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80GG" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80GGA" Then

                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80GGC" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next
        ' A row's column 1 value is written even when it is zero or blank; Val yields 0 for an
        ' empty cell, so the element still appears, holding that value.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80U" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))

                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80RRB" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next
        ' Same lookup-and-write pattern for 80QQB, still reading column 1 in this first block.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80QQB" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80CCG" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next
        ' The last per-code loop of the first block; the total element must follow it so the total
        ' closes the block.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80TTA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 1).Value))
                End If
            End If
        Next
        ' The total is read from the text box as shown, not summed from the elements above. If the
        ' box is stale or was edited by hand, it can differ from their sum. Val on "1,50,000"
        ' would give 1.
        textWriter.WriteElementString(STRVAR & "TotalChapVIADeductions", Val(txtTotalDeduction.Text))

        ' Closes the first block. Without it, the second block and its total would nest inside the
        ' first.
        textWriter.WriteEndElement()
        ' Second child block. It lists the same codes in the same order as the first block, so a
        ' row that appears in both yields a matching pair of elements.
        textWriter.WriteStartElement(STRVAR & "DeductUndChapVIA")
        ' Every loop in this block reads column 2 for the value, while the first block mostly read
        ' column 1 for the same rows.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80C" Then
                    ' A row present in the grid always yields one element in each block. Here its
                    ' value comes from column 2, even when column 2 is empty and Val makes it 0.
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80CCC" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80CCDEmployeeOrSE" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        ' This 80CCD1B loop reads column 2, as its counterpart in the first block does, so both
        ' elements carry the same number.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80CCD1B" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        ' The loops from here on mirror the first block one for one. Adding a new section code
        ' means adding a loop in both blocks at the same position to keep them aligned.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80CCDEmployer" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80D" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next

        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80DD" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80DDB" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80E" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next

        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80EE" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next

        ' The exact match still applies, so a code with stray spaces is dropped from this block as
        ' well as the first.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80G" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80GG" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        ' The blank line inside this If does not change behaviour: a match writes exactly one
        ' element.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80GGA" Then

                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80GGC" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        ' Column 2 is read for 80U just as for the other codes in this block.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80U" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))

                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80RRB" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80QQB" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        ' Same lookup-and-write pattern for 80CCG, reading column 2.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80CCG" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        ' The last per-code loop of the second block; its element comes right before this block's
        ' total.
        For j = 0 To Me.sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(j, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(j, 0).Text = "80TTA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(j, 0).Text, Val(sprDeduction_Sheet1.Cells(j, 2).Value))
                End If
            End If
        Next
        ' This block's total comes from a different text box than the first block's total. It is
        ' likewise taken as displayed and not recomputed from column 2.
        textWriter.WriteElementString(STRVAR & "TotalChapVIADeductions", Val(txtTotalDeductionAllowable.Text))
        ' Closes the second block and returns the writer to the outer wrapper level.
        textWriter.WriteEndElement()

        ' Closes the outer wrapper opened at the start. The writer is then back at the nesting
        ' depth it had on entry, so the caller can go on writing siblings.
        textWriter.WriteEndElement()
    End Sub
End Class
