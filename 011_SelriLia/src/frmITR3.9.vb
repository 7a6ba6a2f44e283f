' Writes the Chapter VI-A deduction schedule of an income tax return into an XML stream, reading
' section codes and amounts from the deduction grid on this form. The routine opens a ScheduleVIA
' element and writes two blocks inside it: claimed amounts from grid column 1, then allowable
' amounts from column 2. Each block ends with a total read from a text box, and then the schedule
' is closed. Output order follows a fixed sequence of section codes, not the order of grid rows.
' The caller supplies a writer already positioned where the schedule belongs, plus a prefix added
' to every element name.
Option Strict Off
Option Explicit On
Imports System.Xml
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaves the writer at the depth it had on entry, because it opens three elements and closes
    ''' three, so the caller can keep writing siblings afterwards. STRVAR is joined as plain text in
    ''' front of every element name, so "Section" plus the code "80C" becomes STRVAR followed by
    ''' Section80C. Each amount goes through Val, which returns a Double; with Option Strict Off
    ''' that Double is converted back to a string for WriteElementString. Val reads only a leading
    ''' number, so "1500" gives 1500 and a blank or non-numeric cell gives 0.
    ''' </summary>
    Private Sub GenerateScheduleVIA(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' Shared by every loop below; each For restarts it at zero.
        Dim rowCounter As Integer

        ' Stays open until the final WriteEndElement, so both the claimed and allowable blocks
        ' nest inside it.
        textWriter.WriteStartElement(STRVAR & "ScheduleVIA")
        ' First block: amounts claimed, taken from column 1 of each grid row whose code matches.
        textWriter.WriteStartElement(STRVAR & "UsrDeductUndChapVIA")

        ' Each section code gets its own full pass over the rows, so XML order is the order of
        ' these loops, not of the grid. A 80D row placed above a 80C row still yields Section80C
        ' first. A code found in two rows writes two elements, and a code absent from the grid
        ' writes none.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Rows whose code cell is blank are passed over in every loop.
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                ' The code must match the whole cell text exactly, so a cell holding "80C " with a
                ' trailing space is skipped and nothing is written for it.
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80C" Then
                    '<80C></80C>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        ' Same column-1 pattern as the 80C pass; only the code compared differs.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80CCC" Then
                    '<80CCC></80CCC>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        ' The grid text becomes part of the tag, so "80CCDEmployeeOrSE" in column 0 is written as
        ' Section80CCDEmployeeOrSE; the cell must hold exactly that suffix.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80CCDEmployeeOrSE" Then
                    '<80CCDEmployeeOrSE></80CCDEmployeeOrSE>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        ' Whole-text matching keeps 80CCD1B apart from the other 80CCD codes written in the
        ' neighbouring passes.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80CCD1B" Then
                    '<80CCD1B></80CCD1B>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        ' Written after 80CCD1B, so the three 80CCD variants always appear in the order
        ' EmployeeOrSE, 1B, Employer.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80CCDEmployer" Then
                    '<80CCDEmployer></80CCDEmployer>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        ' 80D is the only code in the claimed block that can produce an extra element besides its
        ' amount.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80D" Then
                    '<80D></80D>
                    If strAY >= "2017-18" Then
                        ' For assessment years from "2017-18" onward, a Section80DUsrType element
                        ' is written just before Section80D. It holds get80DUserTypeInt's result
                        ' for the trimmed text in column 3. strAY is compared as a string,
                        ' character by character: "2018-19" passes because 8 is greater than 7 in
                        ' the fourth place, while "2016-17" fails. This works only while years
                        ' keep the same fixed-width form.
                        textWriter.WriteElementString(STRVAR & "Section" & "80DUsrType", get80DUserTypeInt(Trim(sprDeduction_Sheet1.Cells(rowCounter, 3).Text)))
                    End If
                    ' Written after the user-type element, so the two stay adjacent and in that
                    ' order.
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80DD" Then
                    '<80DD></80DD>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        ' 80DD and 80DDB are separate exact codes, so the 80DD pass never picks up 80DDB rows.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80DDB" Then
                    '<80DDB></80DDB>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80E" Then
                    '<80E></80E>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        ' 80EE follows 80E; as elsewhere, exact matching keeps the two apart.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80EE" Then
                    '<80EE></80EE>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        ' 80G, 80GG, 80GGA and 80GGC are handled in four consecutive passes. Because the
        ' comparison is on the whole text, a row coded 80GG is written only by its own pass and
        ' never by the 80G one.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80G" Then
                    '<80G></80G>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        ' Same pattern for 80GG; one element per matching row, amount from column 1.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80GG" Then
                    '<80GG></80GG>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80GGA" Then
                    '<80GGA></80GGA>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        ' 80GGC closes the 80G family; 80U follows.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80GGC" Then
                    '<80GGC></80GGC>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80U" Then
                    '<80U></80U>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        'Added 80QQB,80RRB and 80CCG for AY2014-15
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' This pass has no inline tag comment but follows the same pattern. 80RRB is written
            ' before 80QQB, and the allowable block keeps that same order.
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80RRB" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        ' 80QQB comes after 80RRB here, although the comment above names them the other way round.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80QQB" Then
                    '<80QQB></80QQB>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter


        ' 80CCG is placed after 80QQB, not next to the other 80C codes at the top of the block.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80CCG" Then
                    '<80CCG></80CCG>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        'Added of 80TTA for AY2014-15

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' 80TTA is the last section in the claimed block, written just before its total.
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80TTA" Then
                    '<80TTA></80TTA>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 1).Value))
                End If
            End If
        Next rowCounter

        ' The claimed total comes from txtTotalDeduction, not from adding up the rows written
        ' above. It therefore agrees with them only if that text box is kept in step with column
        ' 1. A blank or non-numeric box writes 0 through Val.
        textWriter.WriteElementString(STRVAR & "TotalChapVIADeductions", Val(txtTotalDeduction.Text))
        ' Closes UsrDeductUndChapVIA; the total has to be written before this call so that it
        ' lands inside that block.
        textWriter.WriteEndElement()

        ' Second block: allowable amounts for the same codes in the same order, read from column 2
        ' instead of column 1.
        textWriter.WriteStartElement(STRVAR & "DeductUndChapVIA")

        ' From here on, each loop mirrors its counterpart in the claimed block, with column 2 in
        ' place of column 1.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80C" Then
                    '<80C></80C>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        ' A code present in the grid appears in both blocks, so a row with an amount in only one
        ' column still writes 0 in the other block.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80CCC" Then
                    '<80CCC></80CCC>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80CCDEmployeeOrSE" Then
                    '<80CCDEmployeeOrSE></80CCDEmployeeOrSE>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80CCD1B" Then
                    '<80CCD1B></80CCD1B>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        ' Keeps the EmployeeOrSE, 1B, Employer order of the claimed block.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80CCDEmployer" Then
                    '<80CCDEmployer></80CCDEmployer>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                ' Unlike the claimed block, 80D here writes only its amount; no Section80DUsrType
                ' element is added in this block for any year.
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80D" Then
                    '<80D></80D>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80DD" Then
                    '<80DD></80DD>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        ' Same whole-text matching as above, so 80DDB rows are never caught by the 80DD pass.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80DDB" Then
                    '<80DDB></80DDB>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80E" Then
                    '<80E></80E>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80EE" Then
                    '<80EE></80EE>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80G" Then
                    '<80G></80G>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80GG" Then
                    '<80GG></80GG>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        ' The 80G family keeps the same four-pass order as in the claimed block.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80GGA" Then
                    '<80GGA></80GGA>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80GGC" Then
                    '<80GGC></80GGC>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80U" Then
                    '<80U></80U>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        'Added 80QQB,80RRB and 80CCG for AY2014-15
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                ' 80RRB again comes before 80QQB, matching the first block's order.
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80RRB" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80QQB" Then
                    '<80QQB></80QQB>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter


        ' 80CCG again sits after 80QQB, as in the claimed block.
        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80CCG" Then
                    '<80CCG></80CCG>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        'Added of 80TTA for AY2014-15

        For rowCounter = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' 80TTA is the last section in the allowable block, written just before its total.
            If sprDeduction_Sheet1.Cells(rowCounter, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(rowCounter, 0).Text = "80TTA" Then
                    '<80TTA></80TTA>
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(rowCounter, 0).Text, Val(sprDeduction_Sheet1.Cells(rowCounter, 2).Value))
                End If
            End If
        Next rowCounter

        ' The allowable total comes from txtTotalDeductionAllowable. It uses the same element name
        ' as the claimed total and is told apart only by its parent element.
        textWriter.WriteElementString(STRVAR & "TotalChapVIADeductions", Val(txtTotalDeductionAllowable.Text))
        ' Closes DeductUndChapVIA, which must happen before the schedule itself is closed.
        textWriter.WriteEndElement()

        ' Closes the ScheduleVIA element opened at the start, returning the writer to the depth
        ' the caller passed in.
        textWriter.WriteEndElement() 'adds </ScheduleVIA>

    End Sub

End Class
