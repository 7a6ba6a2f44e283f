' Turns the rows of the deduction grid on this form into a sequence of XML elements for one
' deduction block, writing one element per recognised section code and then three running totals.
' WriteVIADeduction takes an XmlTextWriter already set up by its caller, a prefix added to every
' element name, and a mode string that picks which grid column supplies the amounts. Control
' passes through a fixed series of scans over the grid, one scan per section code. The order of
' elements in the output therefore follows the code order in this method, not the row order in the
' grid. Each total is emitted after the section groups it covers, and any runtime error is logged
' and reported through ClsError before the method returns.
Imports GalreRen.TPLibrary
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.IO


Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI
Imports Word = Microsoft.Office.Interop.Word
Imports System.Xml
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller owns textWriter and must already have opened the enclosing element; this method
    ''' writes only child elements and never starts or ends a parent. STRVAR is put in front of
    ''' every element name exactly as given, so STRVAR "X" and code "80C" produce the element
    ''' XSection80C. strType must equal "UsrDeductUndChapVIA", which takes amounts from column 1, or
    ''' "DeductUndChapVIA", which takes them from column 2. Any other value writes no section
    ''' elements but still writes the three totals, each as 0.
    ''' </summary>
    Private Sub WriteVIADeduction(ByRef textWriter As XmlTextWriter, STRVAR As String, strType As String)

        ' Any error raised by grid access, Val or the writer jumps to err_Renamed. Elements
        ' written before the error stay in textWriter, so the caller can be left with a partial
        ' block.
        On Error GoTo err_Renamed
        Dim I As Integer
        ' The three accumulators are declared Integer, so each Double sum of Val(...) + Val(...)
        ' is converted back to Integer with round-half-to-even. For example, 0 + 10.5 stores 10,
        ' while the section element itself is written as 10.5. A running sum above 2,147,483,647
        ' raises an overflow, which goes to the error handler.
        Dim dblTotalValuePartB As Integer = 0
        Dim dblTotalValuePartC As Integer = 0
        ' Holds the sum of the sections processed after the part C total, namely 80TTA and 80U,
        ' which is written out as TotPartCAandDchapterVIA.
        Dim dblTotalValuePartCandD As Integer = 0

        ' Each section code gets its own full pass over rows 0 to NonEmptyRowCount - 1, and this
        ' is what fixes the output order. If two rows carry the same code, both produce an element
        ' with the same name and both amounts are added to the total.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            ' A row with a blank code cell could not match any code, so skipping it here only
            ' saves the comparisons below.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            ' The match is made on the untrimmed cell text. A code entered as "80C " does not
            ' match here, even though the element name is built from Trim of the same text.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80C" Then

                ' Column 0 holds only the section code; the amount comes from column 1 or column
                ' 2, depending on strType.
                If strType = "UsrDeductUndChapVIA" Then
                    ' Val reads the leading numeric characters and stops at the first other
                    ' character, so a cell holding "1,500" is written as 1 and a cell holding
                    ' "abc" is written as 0.
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    ' The total is fed from the same Val result as the element just written. Apart
                    ' from the Integer rounding on the accumulators, TotPartBchapterVIA therefore
                    ' equals the sum of the part B elements.
                    dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    ' Because this test is nested inside the Else, a strType that matches neither
                    ' mode falls through without writing anything, and the totals stay at 0.
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If

        Next
        ' Whatever row holds it, the 80CCC element always follows 80C in the output. The body of
        ' this pass is identical to the 80C pass.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80CCC" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If

        Next
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            ' The grid code becomes the element suffix unchanged, so this pass produces STRVAR &
            ' "Section80CCDEmployeeOrSE".
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80CCDEmployeeOrSE" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If
        Next
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            ' "80CCDEmployer" is a separate code from the previous pass. Since the match is an
            ' exact string comparison, neither pass picks up the other's row.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80CCDEmployer" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If

        Next
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80CCG" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If


            End If
        Next
        ' The 80D family is processed in the order 80D, 80DD, 80DDB, and each code is written as
        ' its own element.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80D" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If
        Next
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80DD" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If
        Next
        ' Because the comparison is exact, an 80DDB row is never counted by the 80DD pass above,
        ' and an 80DD row is never counted here.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80DDB" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If
        Next
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80E" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If
        Next
        ' The same exact-match rule keeps 80EE apart from 80E, so a row coded "80EE" adds to the
        ' total only once.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80EE" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If
        Next
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80G" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        ' 80G, 80GG and 80GGC each need their own pass; a prefix match would have counted an 80GGC
        ' row three times.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80GG" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80GGC" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartB = Val(dblTotalValuePartB) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next

        ' This part B total covers only the passes from 80C through 80GGC. It is written even when
        ' no row matched, in which case its value is 0.
        textWriter.WriteElementString(STRVAR & "TotPartBchapterVIA", dblTotalValuePartB)


        '------------------------------------------------------------------------------------C---------


        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            ' The part C accumulator starts at 0 on its own, so no amount from the earlier passes
            ' carries into TotPartCchapterVIA.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80IA" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If

        Next
        ' An exact match again keeps 80IAB separate from 80IA; both feed the part C total.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80IAB" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If
        Next
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80IB" Then

                If strType = "UsrDeductUndChapVIA" Then
                    ' Unlike the other passes, this element name uses the cell text without Trim.
                    ' The match above already required the exact text "80IB", so the name is
                    ' STRVAR & "Section80IB" either way.
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(I, 0).Text, Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(I, 0).Text, Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If
        Next
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            ' Two spellings map to one element: a row coded "80IC/80IE" or "80IC" is written as
            ' STRVAR & "Section80IC". Building the name from the cell text would give
            ' "Section80IC/80IE", and a slash is not allowed in an XML element name. If both
            ' spellings appear in the grid, two Section80IC elements are written and both amounts
            ' are added.
            If sprDeduction_Sheet1.Cells(I, 0).Text = "80IC/80IE" Or sprDeduction_Sheet1.Cells(I, 0).Text = "80IC" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If
        Next
        ' 80ID rows follow the 80IC group in the output and add to the part C total.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80ID" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next

        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80JJA" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next

        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80QQB" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next
        ' This is the last pass counted in part C; its amount goes into the total written next.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80RRB" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartC = Val(dblTotalValuePartC) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If
            End If
        Next

        ' This total covers 80IA through 80RRB only. It excludes part B, and the method writes no
        ' grand total that combines the groups.
        textWriter.WriteElementString(STRVAR & "TotPartCchapterVIA", dblTotalValuePartC)

        ' The 80TTA and 80U passes feed a third accumulator, so their amounts appear in neither of
        ' the two totals already written.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80TTA" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartCandD = Val(dblTotalValuePartCandD) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartCandD = Val(dblTotalValuePartCandD) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If
        Next
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text = "" Then Continue For

            If sprDeduction_Sheet1.Cells(I, 0).Text = "80U" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                    dblTotalValuePartCandD = Val(dblTotalValuePartCandD) + Val(sprDeduction_Sheet1.Cells(I, 1).Value)
                Else
                    If strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(I, 0).Text), Val(sprDeduction_Sheet1.Cells(I, 2).Value))
                        dblTotalValuePartCandD = Val(dblTotalValuePartCandD) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                    End If
                End If

            End If
        Next

        ' This is the last element the method writes. Control then falls into exit_Renamed,
        ' leaving the writer positioned after this element and the parent element for the caller
        ' to close.
        textWriter.WriteElementString(STRVAR & "TotPartCAandDchapterVIA", dblTotalValuePartCandD)

' Both normal completion and the error path leave through this label, so no exception ever reaches
' the caller.
exit_Renamed:
        Exit Sub
err_Renamed:
        ' The error is logged with the form and method name and then reported. Resume exit_Renamed
        ' clears the error state before returning, so nothing signals to the caller that the block
        ' may be incomplete.
        ClsError.LogError("frmITR4 - WriteVIADeduction")
        ClsError.ReportErrors()
        Resume exit_Renamed

    End Sub


End Class
