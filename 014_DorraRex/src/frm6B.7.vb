' Fills a Word template for Form 6B from the form's text boxes, combo boxes and spreadsheet grids,
' then writes the result out as a PDF and a Word file and opens the PDF. Single answers go into
' named bookmarks through one BookmarksNavigator. Each grid that has rows is copied into a table
' chosen by its fixed position in the template's first section, with a serial-number column added
' in front. Every piece of inserted text gets the same bold 8-point Arial character format. txtPAN
' must be filled before the routine runs, because the PAN is part of both output file names
' together with strFY.
Imports MySql.Data.MySqlClient
Imports ITR2021
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports Excel = Microsoft.Office.Interop.Excel
Imports SHDocVw
Imports Microsoft.Office.Interop
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Interactions
Imports OpenQA.Selenium.Support.UI
Imports Newtonsoft.Json
Imports HtmlAgilityPack
Imports Syncfusion.Pdf
Imports Syncfusion.PdfViewer
Imports Syncfusion.DocToPDFConverter

Partial Public Class frm6B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole document in one pass: check the PAN, load the template, fill the bookmarks
    ''' and tables in document order, then convert, save and open. Bookmarks are found by name and
    ''' tables by index. Renaming a bookmark, or adding, deleting or reordering a table in the
    ''' template, therefore changes where values land even though nothing here changes.
    ''' </summary>
    Private Sub preview6B()
        ' Under On Error Resume Next, a statement that raises an error is skipped and execution
        ' goes on with the next one. A failing lookup, such as a table index past the last table,
        ' leaves that spot unfilled while the rest of the document is still built, converted and
        ' saved.
        On Error Resume Next
        ' The PAN is the only input checked before work starts. It must be non-empty because it is
        ' part of the PDF and .doc file names written at the end. The test compares only with the
        ' empty string, so a PAN made of spaces passes.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        ' The wait cursor is shown while the template is loaded, filled, converted and saved.
        Me.Cursor = Cursors.WaitCursor
        ' The template path is built from the application's directory and has no extension, so the
        ' file must be named exactly Form6B inside the Report folder. FormatType.Automatic lets
        ' the library detect the format from the file's content rather than its name.
        Dim document As New WordDocument(My.Application.Info.DirectoryPath & "\Report\Form6B",
                    FormatType.Automatic)

        ' One navigator serves every bookmark below: each MoveToBookmark call repositions it, and
        ' the InsertText that follows writes at that position.
        Dim book As BookmarksNavigator = New BookmarksNavigator(document)

        ' A single character format object belongs to this document and is shared by every
        ' bookmark insert and every table cell. Changing the font, size or bold setting here
        ' changes all inserted text at once, while the template's own text keeps its formatting.
        Dim CharFormat As WCharacterFormat = New WCharacterFormat(document)
        'Set the properties for CharFormat . 
        CharFormat.Bold = True
        CharFormat.FontSize = 8
        CharFormat.FontName = "Arial"

        ' Each bookmark takes the Text of exactly one control. For combo boxes, Text is whatever
        ' the control currently shows, not its selected index. An empty control inserts an empty
        ' string, so the bookmark stays visually blank.
        book.MoveToBookmark("cboi_we1")
        book.InsertText(cboi_we1.Text).ApplyCharacterFormat(CharFormat)

        ' Assessee identity and office details come first. Their order here does not matter to the
        ' output because each insert is positioned by bookmark name, not by the previous insert.
        book.MoveToBookmark("Aname")
        book.InsertText(txtname.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("Aaddress")
        book.InsertText(txtaddress.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("Apan")
        book.InsertText(txtPAN.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("Date")
        book.InsertText(txtdate1.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("Office")
        book.InsertText(txtoffice.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("branches")
        book.InsertText(txtBranch.Text).ApplyCharacterFormat(CharFormat)
        ' The numbered bookmarks from here on pair one-to-one with text boxes of the same stem and
        ' number. The suffix must match on both sides, or a value lands under the wrong bookmark.
        book.MoveToBookmark("I_we1")
        book.InsertText(txtI_we1.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("my_our1")
        book.InsertText(txtmy_our1.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("my_our2")
        book.InsertText(txtMy_our2.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("Me_us1")
        book.InsertText(txtMe_us1.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("My_our3")
        book.InsertText(txtMy_our3.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("Me_us2")
        book.InsertText(txtMe_us2.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("comments")
        book.InsertText(txtcomments.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("My_our4")
        book.InsertText(txtMy_our4.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("My_our5")
        book.InsertText(txtMy_our5.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("Me_us3")
        book.InsertText(txtMe_us3.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("date2")
        book.InsertText(txtdate2.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("date3")
        book.InsertText(txtdate3.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("officer")
        book.InsertText(txtofficer.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("Orderno")
        book.InsertText(txtorderNo.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("ordDate")
        book.InsertText(txtdate4.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("My_our6")
        book.InsertText(txtMy_our6.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("My_our7")
        book.InsertText(txtMy_our7.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("Me_us4")
        book.InsertText(txtMe_us4.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("place")
        book.InsertText(txtPlace.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("CAName")
        book.InsertText(txtCAName.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("date5")
        book.InsertText(txtdate5.Text).ApplyCharacterFormat(CharFormat)
        ' Signatory details are filled before the numbered answers. Like every other bookmark,
        ' they are copied as typed, with no formatting or validation.
        book.MoveToBookmark("membershipNo")
        book.InsertText(txtMembership.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("UDIN")
        book.InsertText(txtUdin3CB.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("FRN")
        book.InsertText(txtFRN.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("OAddress")
        book.InsertText(txtOAddress.Text).ApplyCharacterFormat(CharFormat)
        ' Numbered answers start here. Most are copied straight from a text box or a combo box;
        ' only the 6a and 9c–9f groups below substitute "Nil".
        book.MoveToBookmark("A_1")
        book.InsertText(txt1.Text).ApplyCharacterFormat(CharFormat)

        ' Item 2 fills three bookmarks from two combo boxes and one text box; each insert is
        ' independent of the others.
        book.MoveToBookmark("A_2")
        book.InsertText(cbo2i.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("A_21")
        book.InsertText(cbo2ii.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("A_22")
        book.InsertText(txt2ii.Text).ApplyCharacterFormat(CharFormat)

        ' Item 3 fills six bookmarks in sequence, four text boxes and then a combo box followed by
        ' a text box.
        book.MoveToBookmark("A_3ia")
        book.InsertText(txt3ia.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("A_3ib")
        book.InsertText(txt3ib.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("A_3ic")
        book.InsertText(txt3ic.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("A_3id")
        book.InsertText(txt3id.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("A_3ii")
        book.InsertText(cbo3ii.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("A_3iii")
        book.InsertText(txt3iii.Text).ApplyCharacterFormat(CharFormat)

        book.MoveToBookmark("A_5i")
        book.InsertText(cbo5i.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("A_5ii")
        book.InsertText(txt5ii.Text).ApplyCharacterFormat(CharFormat)

        ' For each 6a field, text that is exactly "0" is printed as "Nil". Any other text,
        ' including "", "0.00" or " 0", is printed as typed. For example, txt6ai "0" gives Nil,
        ' while "0.0" gives 0.0.
        book.MoveToBookmark("A_6ai")
        If txt6ai.Text = "0" Then
            book.InsertText("Nil").ApplyCharacterFormat(CharFormat)
        Else
            book.InsertText(txt6ai.Text).ApplyCharacterFormat(CharFormat)
        End If
        book.MoveToBookmark("A_6aii")
        If txt6aii.Text = "0" Then
            book.InsertText("Nil").ApplyCharacterFormat(CharFormat)
        Else
            book.InsertText(txt6aii.Text).ApplyCharacterFormat(CharFormat)
        End If
        book.MoveToBookmark("A_6aiii")
        If txt6aiii.Text = "0" Then
            book.InsertText("Nil").ApplyCharacterFormat(CharFormat)
        Else
            book.InsertText(txt6aiii.Text).ApplyCharacterFormat(CharFormat)
        End If
        book.MoveToBookmark("A_6aiv")
        If txt6aiv.Text = "0" Then
            book.InsertText("Nil").ApplyCharacterFormat(CharFormat)
        Else
            book.InsertText(txt6aiv.Text).ApplyCharacterFormat(CharFormat)
        End If
        ' 6b has no Nil substitution, so a "0" here prints as 0.
        book.MoveToBookmark("A_6b")
        book.InsertText(txt6b.Text).ApplyCharacterFormat(CharFormat)

        ' Items 7 and 8 only place combo box choices; their detail rows are filled from the spr7,
        ' spr8i and spr8ii grids further down.
        book.MoveToBookmark("A_7")
        book.InsertText(cbo7.Text).ApplyCharacterFormat(CharFormat)

        book.MoveToBookmark("A_8")
        book.InsertText(cbo8.Text).ApplyCharacterFormat(CharFormat)

        book.MoveToBookmark("A_8i")
        book.InsertText(cbo8i.Text).ApplyCharacterFormat(CharFormat)

        book.MoveToBookmark("A_8ii")
        book.InsertText(cbo8ii.Text).ApplyCharacterFormat(CharFormat)

        ' Each grid block below follows the same pattern: skip the table entirely when the grid
        ' has no non-empty rows, otherwise write grid rows 0 to NonEmptyRowCount - 1 into table
        ' rows 1 onward. The template table is left untouched when the grid is empty, so it keeps
        ' its single blank data row.
        If spr4raw_Sheet1.NonEmptyRowCount > 0 Then
            ' Tables(2) is the third table in the first section, counted over all tables in
            ' document order. The template must keep this table at that position.
            Dim table As IWTable = document.Sections(0).Tables(2)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 2
            table.TableFormat.Paddings.Right = 2
            Dim row As Integer
            Dim r As Integer
            ' Grid row "row" goes to table row r = row + 1, because table row 0 is the template's
            ' header. Table row 1 must already exist in the template, since it is written before
            ' any row is added.
            For row = 0 To spr4raw_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                ' A row is added before every grid row except the last, so the table ends with
                ' exactly one data row per grid row. With 3 grid rows, AddRow runs on passes 0 and
                ' 1, giving table rows 1, 2 and 3. With 1 grid row, nothing is added and the
                ' template's blank row is used.
                If row < spr4raw_Sheet1.NonEmptyRowCount - 1 Then
                    ' AddRow appends after the current last row and takes its format from it, so
                    ' new rows look like the template's blank data row.
                    table.AddRow(True, True)
                End If
                Dim c As Integer
                'Fill row cells
                Dim textrange As IWTextRange
                ' Column 0 holds a 1-based serial number from the loop counter, not from the grid.
                ' Grid column c is written to table column c + 1.
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                table(r, 1).AddParagraph().AppendText(spr4raw_Sheet1.Cells(row, 0).Text).ApplyCharacterFormat(CharFormat)


                table(r, 2).AddParagraph().AppendText(spr4raw_Sheet1.Cells(row, 1).Text).ApplyCharacterFormat(CharFormat)

                ' Grid columns 2 to 9 fill table columns 3 to 10 and are right-aligned. This table
                ' therefore needs 11 columns, and a missing column makes those cells fail silently
                ' under the error handler.
                For c = 2 To 9
                    textrange = table(r, c + 1).AddParagraph().AppendText(spr4raw_Sheet1.Cells(row, c).Text)
                    textrange.ApplyCharacterFormat(CharFormat)
                    textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                Next
                r += 1
            Next
        End If
        ' The same pattern fills the fourth table (index 3) from spr4finished.
        If spr4finished_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(3)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 2
            table.TableFormat.Paddings.Right = 2
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr4finished_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr4finished_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                Dim c As Integer
                'Fill row cells
                Dim textrange As IWTextRange
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                table(r, 1).AddParagraph().AppendText(spr4finished_Sheet1.Cells(row, 0).Text).ApplyCharacterFormat(CharFormat)


                table(r, 2).AddParagraph().AppendText(spr4finished_Sheet1.Cells(row, 1).Text).ApplyCharacterFormat(CharFormat)

                ' Here grid columns 2 to 8 fill table columns 3 to 9, right-aligned, so this table
                ' needs 10 columns, one fewer than the table above.
                For c = 2 To 8
                    textrange = table(r, c + 1).AddParagraph().AppendText(spr4finished_Sheet1.Cells(row, c).Text)
                    textrange.ApplyCharacterFormat(CharFormat)
                    textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                Next
                r += 1
            Next
        End If
        ' The fifth table (index 4) is filled from spr4by with the same 10-column layout as
        ' spr4finished.
        If spr4by_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(4)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 2
            table.TableFormat.Paddings.Right = 2
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr4by_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr4by_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                Dim c As Integer
                'Fill row cells
                Dim textrange As IWTextRange
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                table(r, 1).AddParagraph().AppendText(spr4by_Sheet1.Cells(row, 0).Text).ApplyCharacterFormat(CharFormat)


                table(r, 2).AddParagraph().AppendText(spr4by_Sheet1.Cells(row, 1).Text).ApplyCharacterFormat(CharFormat)

                For c = 2 To 8
                    textrange = table(r, c + 1).AddParagraph().AppendText(spr4by_Sheet1.Cells(row, c).Text)
                    textrange.ApplyCharacterFormat(CharFormat)
                    textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                Next
                r += 1
            Next
        End If
        ' Tables(6) is the seventh table; index 5 is not touched here. Layout: serial, grid column
        ' 0 left-aligned, grid column 1 right-aligned, grid column 2 left-aligned, for 4 table
        ' columns. Padding is 3 from here on.
        If spr7_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(6)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr7_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr7_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                'Fill row cells
                Dim textrange As IWTextRange
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                table(r, 1).AddParagraph().AppendText(spr7_Sheet1.Cells(row, 0).Text).ApplyCharacterFormat(CharFormat)
                ' Only the second grid column is right-aligned in this table; the columns on
                ' either side keep the template's alignment.
                textrange = table(r, 2).AddParagraph().AppendText(spr7_Sheet1.Cells(row, 1).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                table(r, 3).AddParagraph().AppendText(spr7_Sheet1.Cells(row, 2).Text).ApplyCharacterFormat(CharFormat)

                r += 1
            Next
        End If
        ' Tables(8) layout: serial, grid columns 0 to 2 in table columns 1 to 3, grid column 3
        ' right-aligned in column 4, grid column 4 in column 5, for 6 columns.
        If spr8i_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(8)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr8i_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr8i_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                Dim c As Integer
                'Fill row cells
                Dim textrange As IWTextRange
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                ' The loop writes the three leading text columns at offset c + 1. The
                ' right-aligned and trailing columns are then written one by one.
                For c = 0 To 2
                    table(r, c + 1).AddParagraph().AppendText(spr8i_Sheet1.Cells(row, c).Text).ApplyCharacterFormat(CharFormat)
                Next
                textrange = table(r, 4).AddParagraph().AppendText(spr8i_Sheet1.Cells(row, 3).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                table(r, 5).AddParagraph().AppendText(spr8i_Sheet1.Cells(row, 4).Text).ApplyCharacterFormat(CharFormat)

                r += 1
            Next
        End If
        ' Tables(10) is filled from spr8ii with the same 6-column layout as spr8i above.
        If spr8ii_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(10)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr8ii_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr8ii_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                Dim c As Integer
                'Fill row cells
                Dim textrange As IWTextRange
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                For c = 0 To 2
                    table(r, c + 1).AddParagraph().AppendText(spr8ii_Sheet1.Cells(row, c).Text).ApplyCharacterFormat(CharFormat)
                Next
                textrange = table(r, 4).AddParagraph().AppendText(spr8ii_Sheet1.Cells(row, 3).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                table(r, 5).AddParagraph().AppendText(spr8ii_Sheet1.Cells(row, 4).Text).ApplyCharacterFormat(CharFormat)

                r += 1
            Next
        End If
        ' Tables(12) layout: serial, two grid columns as typed, then grid column 2 right-aligned
        ' in table column 3.
        If spr9a_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(12)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr9a_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr9a_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                table(r, 1).AddParagraph().AppendText(spr9a_Sheet1.Cells(row, 0).Text).ApplyCharacterFormat(CharFormat)
                table(r, 2).AddParagraph().AppendText(spr9a_Sheet1.Cells(row, 1).Text).ApplyCharacterFormat(CharFormat)
                Dim textrange = table(r, 3).AddParagraph().AppendText(spr9a_Sheet1.Cells(row, 2).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                r += 1
            Next
        End If
        ' Tables(14) is filled from spr9b with the same layout as spr9a.
        If spr9b_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(14)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr9b_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr9b_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                table(r, 1).AddParagraph().AppendText(spr9b_Sheet1.Cells(row, 0).Text).ApplyCharacterFormat(CharFormat)
                table(r, 2).AddParagraph().AppendText(spr9b_Sheet1.Cells(row, 1).Text).ApplyCharacterFormat(CharFormat)
                Dim textrange = table(r, 3).AddParagraph().AppendText(spr9b_Sheet1.Cells(row, 2).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                r += 1
            Next
        End If
        ' For 9c to 9f, an empty text box is printed as "Nil". This differs from 6a, which tests
        ' for "0", so a "0" typed here prints as 0.
        book.MoveToBookmark("A_9c")
        If txt9c.Text <> "" Then
            book.InsertText(txt9c.Text).ApplyCharacterFormat(CharFormat)
        Else
            book.InsertText("Nil").ApplyCharacterFormat(CharFormat)
        End If

        book.MoveToBookmark("A_9d")
        If txt9d.Text <> "" Then
            book.InsertText(txt9d.Text).ApplyCharacterFormat(CharFormat)
        Else
            book.InsertText("Nil").ApplyCharacterFormat(CharFormat)
        End If

        book.MoveToBookmark("A_9e")
        If txt9e.Text <> "" Then
            book.InsertText(txt9e.Text).ApplyCharacterFormat(CharFormat)
        Else
            book.InsertText("Nil").ApplyCharacterFormat(CharFormat)
        End If

        book.MoveToBookmark("A_9f")
        If txt9f.Text <> "" Then
            book.InsertText(txt9f.Text).ApplyCharacterFormat(CharFormat)
        Else
            book.InsertText("Nil").ApplyCharacterFormat(CharFormat)
        End If
        '---------------------------------------
        book.MoveToBookmark("A_10")
        ' Item 10's combo choice goes to its bookmark; the spr10 rows follow in their own table.
        book.InsertText(cbo10.Text).ApplyCharacterFormat(CharFormat)

        ' Tables(16) layout: serial, grid column 0, then grid column 1 right-aligned, for 3
        ' columns. From here on the table indices run consecutively from 16 to 26.
        If spr10_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(16)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr10_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr10_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                table(r, 1).AddParagraph().AppendText(spr10_Sheet1.Cells(row, 0).Text).ApplyCharacterFormat(CharFormat)
                Dim textrange = table(r, 2).AddParagraph().AppendText(spr10_Sheet1.Cells(row, 1).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                r += 1
            Next
        End If
        ' Tables(17) layout: serial, grid columns 0 and 1 as typed, grid column 2 right-aligned,
        ' grid column 3 as typed, for 5 columns.
        If spr11a_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(17)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr11a_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr11a_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                Dim c As Integer
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                For c = 0 To 1
                    table(r, c + 1).AddParagraph().AppendText(spr11a_Sheet1.Cells(row, c).Text).ApplyCharacterFormat(CharFormat)
                Next
                Dim textrange = table(r, 3).AddParagraph().AppendText(spr11a_Sheet1.Cells(row, 2).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                table(r, 4).AddParagraph().AppendText(spr11a_Sheet1.Cells(row, 3).Text).ApplyCharacterFormat(CharFormat)
                r += 1
            Next
        End If
        ' Tables(18) is filled from spr11b with the same 5-column layout as spr11a.
        If spr11b_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(18)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr11b_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr11b_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                Dim c As Integer
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                For c = 0 To 1
                    table(r, c + 1).AddParagraph().AppendText(spr11b_Sheet1.Cells(row, c).Text).ApplyCharacterFormat(CharFormat)
                Next
                Dim textrange = table(r, 3).AddParagraph().AppendText(spr11b_Sheet1.Cells(row, 2).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                table(r, 4).AddParagraph().AppendText(spr11b_Sheet1.Cells(row, 3).Text).ApplyCharacterFormat(CharFormat)
                r += 1
            Next
        End If
        ' Tables(19) is filled from spr11c with the 3-column layout used for spr10.
        If spr11c_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(19)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr11c_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr11c_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                table(r, 1).AddParagraph().AppendText(spr11c_Sheet1.Cells(row, 0).Text).ApplyCharacterFormat(CharFormat)
                Dim textrange = table(r, 2).AddParagraph().AppendText(spr11c_Sheet1.Cells(row, 1).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                r += 1
            Next
        End If
        ' Item 12's combo choice is placed before its table is filled; the two steps do not depend
        ' on each other.
        book.MoveToBookmark("A_12")
        book.InsertText(cbo12.Text).ApplyCharacterFormat(CharFormat)

        ' Tables(20) layout: grid columns 0 to 4 in table columns 1 to 5, grid columns 5 and 6
        ' right-aligned in 6 and 7, grid columns 7 and 8 in 8 and 9, for 10 columns with the
        ' serial column.
        If spr12_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(20)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr12_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr12_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                Dim c As Integer
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                For c = 0 To 4
                    table(r, c + 1).AddParagraph().AppendText(spr12_Sheet1.Cells(row, c).Text).ApplyCharacterFormat(CharFormat)
                Next

                ' textrange is reused for both right-aligned cells. Each assignment points it at
                ' the new range before alignment is set, so the second call does not change the
                ' first cell.
                Dim textrange = table(r, 6).AddParagraph().AppendText(spr12_Sheet1.Cells(row, 5).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                textrange = table(r, 7).AddParagraph().AppendText(spr12_Sheet1.Cells(row, 6).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                ' The second loop restarts c at 7, so c + 1 targets table columns 8 and 9 and
                ' continues directly after the right-aligned pair.
                For c = 7 To 8
                    table(r, c + 1).AddParagraph().AppendText(spr12_Sheet1.Cells(row, c).Text).ApplyCharacterFormat(CharFormat)
                Next
                r += 1
            Next
        End If
        '---------------------------------------------
        book.MoveToBookmark("A_13")
        ' Item 13's combo choice goes to its bookmark; the spr13 rows follow.
        book.InsertText(cbo13.Text).ApplyCharacterFormat(CharFormat)

        ' Tables(21) layout: serial, grid column 0, grid column 1 right-aligned, then grid columns
        ' 2 and 3 as typed, for 5 columns.
        If spr13_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(21)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr13_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr13_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                table(r, 1).AddParagraph().AppendText(spr13_Sheet1.Cells(row, 0).Text).ApplyCharacterFormat(CharFormat)
                Dim textrange = table(r, 2).AddParagraph().AppendText(spr13_Sheet1.Cells(row, 1).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                table(r, 3).AddParagraph().AppendText(spr13_Sheet1.Cells(row, 2).Text).ApplyCharacterFormat(CharFormat)
                table(r, 4).AddParagraph().AppendText(spr13_Sheet1.Cells(row, 3).Text).ApplyCharacterFormat(CharFormat)

                r += 1
            Next
        End If
        '---------------------------------------------
        book.MoveToBookmark("A_14")
        ' Item 14's combo choice is placed once; four separate grids supply its tables.
        book.InsertText(cbo14.Text).ApplyCharacterFormat(CharFormat)

        ' Tables(22) layout: serial, grid columns 0 and 1 as typed, grid columns 2 and 3 both
        ' right-aligned, for 5 columns.
        If spr14i_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(22)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr14i_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr14i_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                Dim c As Integer
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                For c = 0 To 1
                    table(r, c + 1).AddParagraph().AppendText(spr14i_Sheet1.Cells(row, c).Text).ApplyCharacterFormat(CharFormat)
                Next
                Dim textrange = table(r, 3).AddParagraph().AppendText(spr14i_Sheet1.Cells(row, 2).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                textrange = table(r, 4).AddParagraph().AppendText(spr14i_Sheet1.Cells(row, 3).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                r += 1
            Next
        End If
        ' Tables(23) is filled from spr14ii with the same layout as spr14i.
        If spr14ii_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(23)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr14ii_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr14ii_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                Dim c As Integer
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                For c = 0 To 1
                    table(r, c + 1).AddParagraph().AppendText(spr14ii_Sheet1.Cells(row, c).Text).ApplyCharacterFormat(CharFormat)
                Next
                Dim textrange = table(r, 3).AddParagraph().AppendText(spr14ii_Sheet1.Cells(row, 2).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                textrange = table(r, 4).AddParagraph().AppendText(spr14ii_Sheet1.Cells(row, 3).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                r += 1
            Next
        End If
        ' Tables(24) layout: grid columns 0 to 4 as typed in table columns 1 to 5, then grid
        ' column 5 right-aligned in column 6, for 7 columns.
        If spr14iii_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(24)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr14iii_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr14iii_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                Dim c As Integer
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                For c = 0 To 4
                    table(r, c + 1).AddParagraph().AppendText(spr14iii_Sheet1.Cells(row, c).Text).ApplyCharacterFormat(CharFormat)
                Next

                Dim textrange = table(r, 6).AddParagraph().AppendText(spr14iii_Sheet1.Cells(row, 5).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                r += 1
            Next
        End If
        ' Tables(25) layout: grid columns 0 to 3 as typed, grid column 4 right-aligned in table
        ' column 5, grid column 5 as typed in column 6, for 7 columns.
        If spr14iv_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(25)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr14iv_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr14iv_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                Dim c As Integer
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                For c = 0 To 3
                    table(r, c + 1).AddParagraph().AppendText(spr14iv_Sheet1.Cells(row, c).Text).ApplyCharacterFormat(CharFormat)
                Next

                Dim textrange = table(r, 5).AddParagraph().AppendText(spr14iv_Sheet1.Cells(row, 4).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                table(r, 6).AddParagraph().AppendText(spr14iv_Sheet1.Cells(row, 5).Text).ApplyCharacterFormat(CharFormat)

                r += 1
            Next
        End If
        ' Tables(26) layout: serial, grid columns 0 and 1 as typed, grid column 2 right-aligned,
        ' for 4 columns.
        If spr15_Sheet1.NonEmptyRowCount > 0 Then
            Dim table As IWTable = document.Sections(0).Tables(26)
            'Set cell padding for the table.
            table.TableFormat.Paddings.Left = 3
            table.TableFormat.Paddings.Right = 3
            Dim row As Integer
            Dim r As Integer
            For row = 0 To spr15_Sheet1.NonEmptyRowCount - 1
                r = row + 1
                If row < spr15_Sheet1.NonEmptyRowCount - 1 Then
                    table.AddRow(True, True)
                End If
                Dim c As Integer
                table(r, 0).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(CharFormat)
                For c = 0 To 1
                    table(r, c + 1).AddParagraph().AppendText(spr15_Sheet1.Cells(row, c).Text).ApplyCharacterFormat(CharFormat)
                Next
                Dim textrange = table(r, 3).AddParagraph().AppendText(spr15_Sheet1.Cells(row, 2).Text)
                textrange.ApplyCharacterFormat(CharFormat)
                textrange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                r += 1
            Next
        End If
        ' The two 15b bookmarks take a combo choice and a text box as they are, with no Nil
        ' substitution.
        book.MoveToBookmark("A_15b")
        book.InsertText(cbo15b.Text).ApplyCharacterFormat(CharFormat)
        book.MoveToBookmark("A_15b2")
        book.InsertText(txt15b.Text).ApplyCharacterFormat(CharFormat)

        ' The converter renders the filled WordDocument, bookmarks and grown tables included, into
        ' a new PdfDocument. The Word document itself is left in memory for the save further down.
        Dim chtmltopdf As New DocToPDFConverter()
        Dim pdfdocument As PdfDocument = chtmltopdf.ConvertToPDF(document)
        ' The output path is StartupPath\ITRWord\"Form 6B-" + PAN + " FY " + strFY + ".pdf". For
        ' example, PAN text "P1" and strFY "F1" give "Form 6B-P1 FY F1.pdf". The template, by
        ' contrast, is read through My.Application.Info.DirectoryPath.
        pdfdocument.Save(Application.StartupPath & "\ITRWord\Form 6B-" & txtPAN.Text & " FY " & strFY.ToString & ".pdf")
        ' The PDF document is closed right after saving, before its file is handed to another
        ' program.
        pdfdocument.Close()
        ' Starting a process with a document path opens the PDF in the program the system has
        ' registered for that file type; the routine does not wait for it.
        Process.Start(New ProcessStartInfo(Application.StartupPath & "\ITRWord\Form 6B-" & txtPAN.Text & " FY " & strFY.ToString & ".pdf"))
        ' The editable Word copy is saved under the same base name with a .doc extension, after
        ' the PDF has been opened. Both files therefore reflect the same filled content.
        document.Save(Application.StartupPath & "\ITRWord\Form 6B-" & txtPAN.Text & " FY " & strFY.ToString & ".doc")

    End Sub
End Class
