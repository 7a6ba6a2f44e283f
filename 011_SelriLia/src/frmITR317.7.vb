' Turns the rows of the deduction grid sprDeduction_Sheet1 into XML elements, one per recognised
' section code, and writes a subtotal after each of three groups of codes. WriteVIADeduction runs
' one scan of every grid row for each known code, in a fixed order, so the XML order follows the
' code order below and not the row order in the grid. The strType argument picks which grid column
' supplies the amounts. STRVAR is put in front of every element name, which lets the same routine
' fill differently named blocks. Anything that opens or closes an enclosing element is left to the
' caller's writer.
Imports System.Math
Imports System.IO
Imports System.Data.OleDb
Imports System.Xml
Imports MySql.Data.MySqlClient
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.PhantomJS
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the Chapter VI-A elements through the caller's writer at its current position. If
    ''' strType is "UsrDeductUndChapVIA", amounts come from column 1. If it is "DeductUndChapVIA",
    ''' they come from column 2. Any other value writes no section element and adds nothing, but the
    ''' three total elements are still written with 0. Each element name is STRVAR &amp; "Section"
    ''' &amp; code. For example, STRVAR "Usr" and code "80C" give "UsrSection80C".
    ''' </summary>
    Private Sub WriteVIADeduction(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String, ByVal strType As String)
        Dim I, intChap As Integer
        Dim intTotCh, intTotcA As Integer
        ' The three totals start at zero on every call and never carry over between calls. intChap
        ' covers the codes 80C through 80GGC. intTotCh covers 80IA through 80RRB. intTotcA covers
        ' 80TTA and 80U.
        intChap = 0
        intTotCh = 0
        intTotcA = 0

        'Chapter VI-A --->Part -B
        'Section 80C
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Rows with an empty code cell are skipped. If the grid holds no rows at all, no scan
            ' runs and each total is written as 0.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            ' The match compares the whole cell text, so a code with extra spaces or a different
            ' spelling matches nothing and is silently left out of both the XML and the totals. If
            ' two rows carry the same code, both are written as separate elements and both are
            ' added to the total.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80C" Then
                ' This branch takes column 1 and the DeductUndChapVIA branch takes column 2. Every
                ' code scan below repeats the same choice.
                If strType = "UsrDeductUndChapVIA" Then
                    ' Val reads only the leading numeric characters of the cell. Blank or
                    ' non-numeric text gives 0, and text such as "1,000" gives 1 because reading
                    ' stops at the comma. The Double result is converted to text for the element.
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    ' The sum is a Double and is rounded to Integer on every assignment, so
                    ' fractions are lost one step at a time. For example, two rows of 10.5 each
                    ' give 0+10.5=10.5, stored as 10, then 10+10.5=20.5, stored as 20. The total
                    ' is therefore 20, not 21. A total outside the Integer range raises an
                    ' overflow at this assignment.
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    ' Only this exact second type string reads column 2. Any other strType falls
                    ' through here with no output.
                    If strType = "DeductUndChapVIA" Then
                        ' The element value and the amount added on the next line come from the
                        ' same cell, so the written element and the total agree apart from
                        ' rounding.
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80CCC
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80CCC" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next

        'Section 80CCD
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            ' The grid code is the full element suffix here, so the row must read exactly
            ' "80CCDEmployeeOrSE" for its element, STRVAR & "Section80CCDEmployeeOrSE", to be
            ' produced.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80CCDEmployeeOrSE" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next

        ' This scan handles code 80CCD1B. Its amount joins the same first-group total as 80C.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80CCD1B" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next

        ' This scan handles code 80CCDEmployer, which also counts toward the first-group total.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80CCDEmployer" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next

        'Section 80CCG
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' This scan handles 80CCG. Like every scan, it rereads all rows, so the work grows
            ' with the number of codes times the number of rows.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80CCG" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80D
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            ' 80D is the only code that reads a third column.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80D" Then
                If strType = "UsrDeductUndChapVIA" Then
                    ' For the user-type output only, an extra Section80DUsrType element is written
                    ' before the 80D amount. Its value is get80DUserTypeInt applied to the trimmed
                    ' text of column 3. The DeductUndChapVIA branch writes the amount alone.
                    textWriter.WriteElementString(STRVAR & "Section80DUsrType", get80DUserTypeInt(Trim(sprDeduction_Sheet1.Cells(I, 3).Text)))
                    ' The 80D amount follows its user-type element, so the two stay next to each
                    ' other in the XML.
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80DD
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80DD" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80DDB
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            ' 80DDB is checked only after 80DD has been fully scanned, so their elements appear in
            ' that order whatever the grid's row order.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80DDB" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80E
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80E" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80EE
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80EE" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80G
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            ' The 80G codes are matched one at a time. "80G" is an exact match and does not pick
            ' up the "80GG" or "80GGA" rows, which have their own scans below.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80G" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80GG
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80GG" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80GGA
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80GGA" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80GGC
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            ' 80GGC is the last code that adds to the first-group total before that total is
            ' written.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80GGC" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intChap = intChap + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        ' The first-group total is written only after every one of its codes has been scanned, so
        ' it is the sum of whatever was written above in the chosen column. It is written even
        ' when it is 0.
        textWriter.WriteElementString(STRVAR & "TotPartBchapterVIA", intChap)
        'Chapter VI-A --->Part -C
        'Section 80IA
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' The second group of codes starts here with its own accumulator, intTotCh, so none of
            ' these amounts reach TotPartBchapterVIA.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80IA" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next

        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            ' 80IAB is matched exactly and is not confused with the "80IA" row scanned just
            ' before.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80IAB" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next

        'Section 80IB
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80IB" Then
                If strType = "UsrDeductUndChapVIA" Then
                    ' The code is not trimmed here. Because the row matched "80IB" exactly, the
                    ' name is still "Section80IB", the same as if Trim were applied.
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(I, 0).Text, Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(I, 0).Text, Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next

        'Section 80IC/80IE
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            ' Three different cell labels, "80IC/80IE", "80IC" and "80IE", are all accepted by
            ' this one scan.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80IC/80IE" Or sprDeduction_Sheet1.Cells(I, 0).Text = "80IC" Or sprDeduction_Sheet1.Cells(I, 0).Text = "80IE" Then
                If strType = "UsrDeductUndChapVIA" Then
                    ' Every one of those labels produces the fixed name Section80IC. A grid
                    ' holding both an 80IC row and an 80IE row therefore writes two Section80IC
                    ' elements, and both amounts go into the total.
                    textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80ID
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            ' 80ID follows the general pattern: the element name is built from the trimmed code.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80ID" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80JJA
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80JJA" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80JJAA
        If strAY >= "2016-17" Then
            ' This block is reached only when strAY, compared as text, sorts at or after
            ' "2016-17". For example, "2017-18" passes because '7' is greater than '6' at the
            ' fourth character, while "2015-16" does not. When the block is skipped, an 80JJAA row
            ' is neither written nor added to the total.
            For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
                ' Matching is exact, so the "80JJA" scan above does not pick up "80JJAA" rows, and
                ' this scan does not pick up "80JJA" rows.
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80JJAA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                        intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                    Else
                        If strType = "DeductUndChapVIA" Then
                            textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                            intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                        End If
                    End If
                End If
            Next
        End If
        'Section 80QQB
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80QQB" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        'Section 80RRB
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            ' 80RRB is the last code that adds to intTotCh.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80RRB" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intTotCh = intTotCh + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        ' The second-group total is written after all of its codes, including 80JJAA when the
        ' strAY check allowed it. The value is 0 if no row matched.
        textWriter.WriteElementString(STRVAR & "TotPartCchapterVIA", intTotCh)

        'Chapter VI-A --->Part -CA
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' The last group, made up of 80TTA and 80U, uses the third accumulator, intTotcA.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80TTA" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intTotcA = intTotcA + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intTotcA = intTotcA + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        ' This scan handles 80U. It feeds the same total as 80TTA, so the closing element sums
        ' exactly these two codes.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80U" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    intTotcA = intTotcA + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        intTotcA = intTotcA + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        ' This is the final element the routine writes. After it, the caller's writer is
        ' positioned for whatever the caller writes next.
        textWriter.WriteElementString(STRVAR & "TotPartCAandDchapterVIA", intTotcA)
    End Sub

End Class
