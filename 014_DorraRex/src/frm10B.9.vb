' Fills a Word template for Form 10B with the values on this form and its grids, saves the result
' in the application's ITRWord folder and opens it. Preview10B loads the template with Syncfusion
' DocIO. It then moves one BookmarksNavigator through named bookmarks in document order and
' inserts control text at each one. For each non-empty grid row it adds a row to a table, found by
' its index among the first section's tables. First come the wording choices driven by two combo
' boxes, then the scalar fields, and then each grid table followed by its total bookmark. One
' shared character format gives most inserted text 12-point Times New Roman. Any earlier output
' for the same PAN and year is deleted before the new file is saved and opened.
Imports System.IO
Imports Microsoft.Office.Interop
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS

Partial Public Class frm10B
    Inherits Form

    ''' <summary>
    ''' Builds and opens the preview document. It has no return value and reports nothing to the
    ''' caller; the only visible results are the saved file, the application launched on it, and the
    ''' PAN prompt.
    ''' </summary>
    Private Sub Preview10B()

        ' From here on, any statement that raises an error is skipped and execution continues with
        ' the next statement. A missing bookmark or an out-of-range table index therefore leaves
        ' that field or table unfilled instead of aborting the preview. It also means the save,
        ' the launch and the cursor reset at the end are still attempted after earlier failures.
        On Error Resume Next

        ' Only an exactly empty PAN is rejected; text made of spaces passes. This check runs
        ' before the wait cursor is set, so leaving here needs no cursor reset.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        ' The cursor is set back to the default only on the last line of the method, after the
        ' document has been launched.
        Me.Cursor = Cursors.WaitCursor

        ' The output path is StartupPath\ITRWord\Form10B-<PAN> FY <strFY>.docx, built from the PAN
        ' and DorraRex.strFY.
        Dim targetFile As Object = Application.StartupPath & "\ITRWord\" & "Form10B-" & txtPAN.Text & " FY " & DorraRex.strFY.ToString & ".docx"

        Dim doc As WordDocument
        ' The template path has no extension, so FormatType.Docx tells DocIO how to read it. Every
        ' bookmark name and table index used below must exist in this template.
        doc = New WordDocument(Application.StartupPath & "\Report\" & "Form10B", FormatType.Docx)
        ' This one navigator is reused for every bookmark. Each MoveToBookmark repositions it, so
        ' the order of the following pairs does not affect where text lands.
        Dim bkEnd As New Syncfusion.DocIO.DLS.BookmarksNavigator(doc)
        ' Holds the last text range appended to a table cell, so that its owning paragraph's
        ' alignment can be changed after the text is added.
        Dim para As IWTextRange
        ' Shared by every ApplyCharacterFormat call below. Changing its font or size restyles all
        ' inserted field values and table cells at once.
        Dim charFormat As New WCharacterFormat(doc)
        charFormat.FontSize = 12
        charFormat.FontName = "Times New Roman"
        ' Fills the first-person wording bookmarks as plural or singular. For example, "We" puts
        ' "our" at the my_our bookmarks and "us" at the Me_us bookmarks. If cboI holds anything
        ' other than "We" or "I", neither branch runs and these bookmarks keep the template's
        ' content. No charFormat is applied to these words.
        If cboI.Text = "We" Then
            bkEnd.MoveToBookmark("I_we1")
            bkEnd.InsertText("We")

            bkEnd.MoveToBookmark("my_our1")
            bkEnd.InsertText("our")

            bkEnd.MoveToBookmark("my_our2")
            bkEnd.InsertText("our")

            bkEnd.MoveToBookmark("My_our3")
            bkEnd.InsertText("our")

            bkEnd.MoveToBookmark("Me_us2")
            bkEnd.InsertText("us")

            bkEnd.MoveToBookmark("my_our4")
            bkEnd.InsertText("our")

            bkEnd.MoveToBookmark("My_our5")
            bkEnd.InsertText("our")
            bkEnd.MoveToBookmark("Me_us3")
            bkEnd.InsertText("us")
            bkEnd.MoveToBookmark("Me_us1")
            bkEnd.InsertText("us")

        ElseIf cboI.Text = "I" Then
            bkEnd.MoveToBookmark("I_we1")
            bkEnd.InsertText("I")

            bkEnd.MoveToBookmark("my_our1")
            bkEnd.InsertText("my")

            bkEnd.MoveToBookmark("my_our2")
            bkEnd.InsertText("my")

            bkEnd.MoveToBookmark("My_our3")
            bkEnd.InsertText("my")

            bkEnd.MoveToBookmark("Me_us2")
            bkEnd.InsertText("me")

            bkEnd.MoveToBookmark("my_our4")
            bkEnd.InsertText("my")

            bkEnd.MoveToBookmark("My_our5")
            bkEnd.InsertText("my")
            bkEnd.MoveToBookmark("Me_us3")
            bkEnd.InsertText("me")
            bkEnd.MoveToBookmark("Me_us1")
            bkEnd.InsertText("me")
        End If

        ' Writes the entity type into the Trust_Institution bookmarks of the main form and its
        ' annexures. The Institution branch writes to fewer of these bookmarks than the Trust
        ' branch. Any other combo text writes nothing here.
        If cbotrustInst9Flag.Text = "Trust" Then
            bkEnd.MoveToBookmark("Trust_Institution")
            bkEnd.InsertText("Trust")

            bkEnd.MoveToBookmark("AnITrust_Institution")
            bkEnd.InsertText("Trust")

            bkEnd.MoveToBookmark("AnIITrust_Institution")
            bkEnd.InsertText("Trust")

            bkEnd.MoveToBookmark("AnII2Trust_Institution")
            bkEnd.InsertText("Trust")

            bkEnd.MoveToBookmark("AnII4Trust_Institution")
            bkEnd.InsertText("Trust")

            bkEnd.MoveToBookmark("AnII5Trust_Institution")
            bkEnd.InsertText("Trust")

            bkEnd.MoveToBookmark("AnII6Trust_Institution")
            bkEnd.InsertText("Trust")

            bkEnd.MoveToBookmark("AnII7Trust_Institution")
            bkEnd.InsertText("Trust")

            bkEnd.MoveToBookmark("AnII8Trust_Institution")
            bkEnd.InsertText("Trust")

        ElseIf cbotrustInst9Flag.Text = "Institution" Then
            bkEnd.MoveToBookmark("Trust_Institution")
            bkEnd.InsertText("Institution")

            bkEnd.MoveToBookmark("AnITrust_Institution")
            bkEnd.InsertText("Institution")

            bkEnd.MoveToBookmark("AnIITrust_Institution")
            bkEnd.InsertText("Institution")

            bkEnd.MoveToBookmark("AnII2Trust_Institution")
            bkEnd.InsertText("Institution")

            bkEnd.MoveToBookmark("AnII4Trust_Institution")
            bkEnd.InsertText("Institution")

            bkEnd.MoveToBookmark("AnII6Trust_Institution")
            bkEnd.InsertText("Institution")

            bkEnd.MoveToBookmark("AnII8Trust_Institution")
            bkEnd.InsertText("Institution")
        End If
        ' Unlike the wording branches above, these inserts take the combo and textbox text exactly
        ' as entered, and each one is restyled with charFormat.
        bkEnd.MoveToBookmark("cboi_we1")
        bkEnd.InsertText(cboI.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("Aname")
        bkEnd.InsertText(txtName.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("Apan")
        bkEnd.InsertText(txtPAN.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("Date")
        bkEnd.InsertText(txt1.Text).ApplyCharacterFormat(charFormat)

        ' The Branches bookmark receives the same Trust or Institution text that chose the wording
        ' above.
        bkEnd.MoveToBookmark("Branches")
        bkEnd.InsertText(cbotrustInst9Flag.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("comments")
        bkEnd.InsertText(txtComments.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("date2")
        bkEnd.InsertText(txt2.Text).ApplyCharacterFormat(charFormat)
        bkEnd.MoveToBookmark("date3")
        bkEnd.InsertText(txt3.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("place")
        bkEnd.InsertText(txtPlace.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("date5")
        bkEnd.InsertText(txtdate.Text).ApplyCharacterFormat(charFormat)
        ' The firm and chartered accountant details inserted here are inserted again in the
        ' Annexure III signature block near the end.
        bkEnd.MoveToBookmark("FRN")
        bkEnd.InsertText(txtFirmRegNo.Text).ApplyCharacterFormat(charFormat)
        bkEnd.MoveToBookmark("FirmName")
        bkEnd.InsertText(txtFirmName.Text).ApplyCharacterFormat(charFormat)
        bkEnd.MoveToBookmark("CAName")
        bkEnd.InsertText(CboCAName.Text).ApplyCharacterFormat(charFormat)
        bkEnd.MoveToBookmark("OAddress")
        bkEnd.InsertText(txtCAaddr.Text).ApplyCharacterFormat(charFormat)
        bkEnd.MoveToBookmark("membershipNo")
        bkEnd.InsertText(txtmembership.Text).ApplyCharacterFormat(charFormat)
        bkEnd.MoveToBookmark("UDIN")
        bkEnd.InsertText(txtUdin3CB.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("auditDt")
        bkEnd.InsertText(auditDt.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI1")
        bkEnd.InsertText(txtAnn1.Text).ApplyCharacterFormat(charFormat)
        bkEnd.MoveToBookmark("AnI2")
        bkEnd.InsertText(cboAnn2.Text).ApplyCharacterFormat(charFormat)
        ' Val reads only the leading numeric part of the text. "abc" gives 0 and is skipped, while
        ' "12abc" gives 12 and inserts the whole string "12abc". Blank or zero input leaves the
        ' AnI2b bookmark untouched.
        If Val(txtAnn2b.Text) <> 0 Then
            bkEnd.MoveToBookmark("AnI2b")
            bkEnd.InsertText(txtAnn2b.Text).ApplyCharacterFormat(charFormat)
        End If
        bkEnd.MoveToBookmark("AnI3i")
        bkEnd.InsertText(cboAnn3a.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI3iii")
        bkEnd.InsertText(cboAnn3c.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI3iv")
        bkEnd.InsertText(txtAnn3.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI4")
        bkEnd.InsertText(cboAnn4.Text).ApplyCharacterFormat(charFormat)


        ' Grid rows are copied into template table 2 only when the grid has non-empty rows.
        ' Otherwise the table keeps its template rows unchanged.
        If sprPoint4_Sheet1.NonEmptyRowCount > 0 Then
            ' Tables are addressed by zero-based position in the first section. Adding or removing
            ' a table earlier in the template shifts every index used below.
            Dim table1 As IWTable = doc.Sections(0).Tables(2)
            ' Data goes into rows 1 to n, with row 0 left for the header. A row is added for every
            ' grid row except the last, so the template must already hold one data row. For
            ' example, 3 grid rows add 2 rows (for i = 0 and 1) and fill rows 1, 2 and 3.
            For i = 0 To sprPoint4_Sheet1.NonEmptyRowCount - 1
                Dim rowindex As Integer = i + 1
                If Not i >= sprPoint4_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True)
                End If
                'Fill the row cells with data
                table1.Item(rowindex, 0).AddParagraph().AppendText((i + 1).ToString).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 1).AddParagraph().AppendText(sprPoint4_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(charFormat)
                ' Column 0 gets a serial number starting at 1. Column 1 takes the first grid cell
                ' as is, and column 2's paragraph is centred after the text is appended.
                para = table1.Item(rowindex, 2).AddParagraph().AppendText(sprPoint4_Sheet1.Cells(i, 1).Text)
                para.ApplyCharacterFormat(charFormat)
                para.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Center
                rowindex = rowindex + 1
            Next
        End If

        ' The total is copied from a textbox, not summed from the table rows above, so it matches
        ' the table only if that textbox does.
        bkEnd.MoveToBookmark("AnI4Total")
        bkEnd.InsertText(txtPart1Total4.Text).ApplyCharacterFormat(charFormat)
        ' An empty box or the exact text "0" prints "Nil". Other zero spellings such as "0.00" are
        ' inserted as typed.
        If txtAnn5.Text = "" Or txtAnn5.Text = "0" Then
            bkEnd.MoveToBookmark("AnI5")
            bkEnd.InsertText("Nil").ApplyCharacterFormat(charFormat)
        Else
            bkEnd.MoveToBookmark("AnI5")
            bkEnd.InsertText(txtAnn5.Text).ApplyCharacterFormat(charFormat)
        End If

        ' Items 6 to 8 each fill a group of bookmarks: the combo answer, for some items an amount
        ' box, and a comments box. All of them are inserted independently of which answer is
        ' chosen.
        bkEnd.MoveToBookmark("AnI6")
        bkEnd.InsertText(cboAnn6.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI6comments")
        bkEnd.InsertText(txtAnn6.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI7")
        bkEnd.InsertText(cboAnn7.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI7amt")
        bkEnd.InsertText(deemIncmAmt.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI7comments")
        bkEnd.InsertText(txtAnn7.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI8a")
        bkEnd.InsertText(cboAnn8a.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI8aamt")
        bkEnd.InsertText(nonCharRegAmt.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI8acomments")
        bkEnd.InsertText(txtAnn8a.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI8b")
        bkEnd.InsertText(cboAnn8b.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI8bamt")
        bkEnd.InsertText(invstDepAmt.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI8bcomments")
        bkEnd.InsertText(txtAnn8b.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI8c")
        bkEnd.InsertText(cboAnn8c.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI8camt")
        bkEnd.InsertText(nonUtlAmt.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnI8ccomments")
        bkEnd.InsertText(txtAnn8c.Text).ApplyCharacterFormat(charFormat)

        ' Each Annexure II item writes its combo answer, then fills its grid table, then writes
        ' its total. The tables sit at indices 6, 9, 12 and so on up to 27, following the
        ' template's layout.
        bkEnd.MoveToBookmark("AnII1")
        bkEnd.InsertText(cboPart21.Text).ApplyCharacterFormat(charFormat)
        If sprPart21_Sheet1.NonEmptyRowCount > 0 Then
            ' Part 1 has five columns: serial number, two centred columns, and two plain columns.
            Dim table1 As IWTable = doc.Sections(0).Tables(6)
            For i = 0 To sprPart21_Sheet1.NonEmptyRowCount - 1
                Dim rowindex As Integer = i + 1
                If Not i >= sprPart21_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True)
                End If
                'Fill the row cells with data
                table1.Item(rowindex, 0).AddParagraph().AppendText((i + 1).ToString).ApplyCharacterFormat(charFormat)
                ' The alignment is set on the paragraph that owns the appended text, so the whole
                ' cell paragraph is centred, not just the inserted range.
                para = table1.Item(rowindex, 1).AddParagraph().AppendText(sprPart21_Sheet1.Cells(i, 0).Text)
                para.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Center
                para.ApplyCharacterFormat(charFormat)
                para = table1.Item(rowindex, 2).AddParagraph().AppendText(sprPart21_Sheet1.Cells(i, 1).Text)
                para.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Center
                para.ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 3).AddParagraph().AppendText(sprPart21_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 4).AddParagraph().AppendText(sprPart21_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(charFormat)
                rowindex = rowindex + 1
            Next
        End If
        bkEnd.MoveToBookmark("AnII1Total")
        bkEnd.InsertText(txtPart2Total1.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnII2")
        bkEnd.InsertText(cboPart22.Text).ApplyCharacterFormat(charFormat)

        If sprPart22_Sheet1.NonEmptyRowCount > 0 Then
            ' Same row pattern as the other grids, with three columns: serial number, a plain
            ' column and a centred column.
            Dim table1 As IWTable = doc.Sections(0).Tables(9)
            For i = 0 To sprPart22_Sheet1.NonEmptyRowCount - 1
                Dim rowindex As Integer = i + 1
                If Not i >= sprPart22_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True)
                End If
                'Fill the row cells with data
                table1.Item(rowindex, 0).AddParagraph().AppendText((i + 1).ToString).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 1).AddParagraph().AppendText(sprPart22_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(charFormat)
                para = table1.Item(rowindex, 2).AddParagraph().AppendText(sprPart22_Sheet1.Cells(i, 1).Text)
                para.ApplyCharacterFormat(charFormat)
                para.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Center
                rowindex = rowindex + 1
            Next
        End If
        bkEnd.MoveToBookmark("AnII2Total")
        bkEnd.InsertText(txtPart2Total2.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnII3")
        bkEnd.InsertText(cboPart23.Text).ApplyCharacterFormat(charFormat)

        If sprPart23_Sheet1.NonEmptyRowCount > 0 Then
            Dim table1 As IWTable = doc.Sections(0).Tables(12)
            For i = 0 To sprPart23_Sheet1.NonEmptyRowCount - 1
                Dim rowindex As Integer = i + 1
                If Not i >= sprPart23_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True)
                End If
                'Fill the row cells with data
                table1.Item(rowindex, 0).AddParagraph().AppendText((i + 1).ToString).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 1).AddParagraph().AppendText(sprPart23_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(charFormat)
                para = table1.Item(rowindex, 2).AddParagraph().AppendText(sprPart23_Sheet1.Cells(i, 1).Text)
                para.ApplyCharacterFormat(charFormat)
                para.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Center
                rowindex = rowindex + 1
            Next
        End If
        bkEnd.MoveToBookmark("AnII3Total")
        bkEnd.InsertText(txtPart2Total3.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnII4")
        bkEnd.InsertText(cboPart24.Text).ApplyCharacterFormat(charFormat)
        If sprPart24_Sheet1.NonEmptyRowCount > 0 Then
            ' Parts 4, 5, 7 and 8 add a fourth column, filled from the third grid cell without
            ' centring.
            Dim table1 As IWTable = doc.Sections(0).Tables(15)
            For i = 0 To sprPart24_Sheet1.NonEmptyRowCount - 1
                Dim rowindex As Integer = i + 1
                If Not i >= sprPart24_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True)
                End If
                'Fill the row cells with data
                table1.Item(rowindex, 0).AddParagraph().AppendText((i + 1).ToString).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 1).AddParagraph().AppendText(sprPart24_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(charFormat)
                para = table1.Item(rowindex, 2).AddParagraph().AppendText(sprPart24_Sheet1.Cells(i, 1).Text)
                para.ApplyCharacterFormat(charFormat)
                para.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Center
                table1.Item(rowindex, 3).AddParagraph().AppendText(sprPart24_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(charFormat)
                rowindex = rowindex + 1
            Next
        End If
        bkEnd.MoveToBookmark("AnII4Total")
        bkEnd.InsertText(txtPart2Total4.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnII5")
        bkEnd.InsertText(cboPart25.Text).ApplyCharacterFormat(charFormat)
        If sprPart25_Sheet1.NonEmptyRowCount > 0 Then
            Dim table1 As IWTable = doc.Sections(0).Tables(18)
            For i = 0 To sprPart25_Sheet1.NonEmptyRowCount - 1
                Dim rowindex As Integer = i + 1
                If Not i >= sprPart25_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True)
                End If
                'Fill the row cells with data
                table1.Item(rowindex, 0).AddParagraph().AppendText((i + 1).ToString).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 1).AddParagraph().AppendText(sprPart25_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(charFormat)
                para = table1.Item(rowindex, 2).AddParagraph().AppendText(sprPart25_Sheet1.Cells(i, 1).Text)
                para.ApplyCharacterFormat(charFormat)
                para.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Center
                table1.Item(rowindex, 3).AddParagraph().AppendText(sprPart25_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(charFormat)
                rowindex = rowindex + 1
            Next
        End If
        bkEnd.MoveToBookmark("AnII5Total")
        bkEnd.InsertText(txtPart2Total5.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnII6")
        bkEnd.InsertText(cboPart26.Text).ApplyCharacterFormat(charFormat)
        If sprPart26_Sheet1.NonEmptyRowCount > 0 Then
            ' In this part, column 2 is filled without charFormat or centring, so its text keeps
            ' the cell's existing formatting.
            Dim table1 As IWTable = doc.Sections(0).Tables(21)
            For i = 0 To sprPart26_Sheet1.NonEmptyRowCount - 1
                Dim rowindex As Integer = i + 1
                If Not i >= sprPart26_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True)
                End If
                'Fill the row cells with data
                table1.Item(rowindex, 0).AddParagraph().AppendText((i + 1).ToString).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 1).AddParagraph().AppendText(sprPart26_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(charFormat)
                para = table1.Item(rowindex, 2).AddParagraph().AppendText(sprPart26_Sheet1.Cells(i, 1).Text)
                table1.Item(rowindex, 3).AddParagraph().AppendText(sprPart26_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(charFormat)
                rowindex = rowindex + 1
            Next
        End If
        bkEnd.MoveToBookmark("AnII6Total")
        bkEnd.InsertText(txtPart2Total6.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnII7")
        bkEnd.InsertText(cboPart27.Text).ApplyCharacterFormat(charFormat)
        If sprPart27_Sheet1.NonEmptyRowCount > 0 Then
            Dim table1 As IWTable = doc.Sections(0).Tables(24)
            For i = 0 To sprPart27_Sheet1.NonEmptyRowCount - 1
                Dim rowindex As Integer = i + 1
                If Not i >= sprPart27_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True)
                End If
                'Fill the row cells with data
                table1.Item(rowindex, 0).AddParagraph().AppendText((i + 1).ToString).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 1).AddParagraph().AppendText(sprPart27_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(charFormat)
                para = table1.Item(rowindex, 2).AddParagraph().AppendText(sprPart27_Sheet1.Cells(i, 1).Text)
                para.ApplyCharacterFormat(charFormat)
                para.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Center
                table1.Item(rowindex, 3).AddParagraph().AppendText(sprPart27_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(charFormat)
                rowindex = rowindex + 1
            Next
        End If
        bkEnd.MoveToBookmark("AnII7Total")
        bkEnd.InsertText(txtPart2Total7.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnII8")
        bkEnd.InsertText(cboPart28.Text).ApplyCharacterFormat(charFormat)
        If sprPart28_Sheet1.NonEmptyRowCount > 0 Then
            ' Column 3 is set through para as well, but only the character format is applied; the
            ' alignment change stays on column 2.
            Dim table1 As IWTable = doc.Sections(0).Tables(27)
            For i = 0 To sprPart28_Sheet1.NonEmptyRowCount - 1
                Dim rowindex As Integer = i + 1
                If Not i >= sprPart28_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True)
                End If
                'Fill the row cells with data
                table1.Item(rowindex, 0).AddParagraph().AppendText((i + 1).ToString).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 1).AddParagraph().AppendText(sprPart28_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(charFormat)
                para = table1.Item(rowindex, 2).AddParagraph().AppendText(sprPart28_Sheet1.Cells(i, 1).Text)
                para.ApplyCharacterFormat(charFormat)
                para.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Center
                para = table1.Item(rowindex, 3).AddParagraph().AppendText(sprPart28_Sheet1.Cells(i, 2).Text)
                para.ApplyCharacterFormat(charFormat)
                rowindex = rowindex + 1
            Next
        End If
        bkEnd.MoveToBookmark("AnII8Total")
        bkEnd.InsertText(txtPart2Total8.Text).ApplyCharacterFormat(charFormat)

        ' Annexure III fills table 29 with twelve columns. The row-adding rule is the same as
        ' above: grid rows minus one new rows, filling rows 1 to n.
        If sprPart3_Sheet1.NonEmptyRowCount > 0 Then
            Dim table1 As IWTable = doc.Sections(0).Tables(29)
            For i = 0 To sprPart3_Sheet1.NonEmptyRowCount - 1
                Dim rowindex As Integer = i + 1
                If Not i >= sprPart3_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True)
                End If
                'Fill the row cells with data
                table1.Item(rowindex, 0).AddParagraph().AppendText((i + 1).ToString).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 1).AddParagraph().AppendText(sprPart3_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 2).AddParagraph().AppendText(sprPart3_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(charFormat)
                ' Columns 3 and 4 are right-aligned; every other column keeps the template
                ' alignment.
                para = table1.Item(rowindex, 3).AddParagraph().AppendText(sprPart3_Sheet1.Cells(i, 2).Text)
                para.ApplyCharacterFormat(charFormat)
                para.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right
                para = table1.Item(rowindex, 4).AddParagraph().AppendText(sprPart3_Sheet1.Cells(i, 3).Text)
                para.ApplyCharacterFormat(charFormat)
                para.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right

                table1.Item(rowindex, 5).AddParagraph().AppendText(sprPart3_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 6).AddParagraph().AppendText(sprPart3_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 7).AddParagraph().AppendText(sprPart3_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 8).AddParagraph().AppendText(sprPart3_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 9).AddParagraph().AppendText(sprPart3_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(charFormat)
                table1.Item(rowindex, 10).AddParagraph().AppendText(sprPart3_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(charFormat)
                ' The last column joins grid cells 11, 12, 14, 15, 16, 13, 17 and 10, in that
                ' order, with single spaces. An empty cell still adds its separator, so gaps show
                ' up as repeated spaces.
                table1.Item(rowindex, 11).AddParagraph().AppendText(sprPart3_Sheet1.Cells(i, 11).Text & " " & sprPart3_Sheet1.Cells(i, 12).Text & " " & sprPart3_Sheet1.Cells(i, 14).Text & " " & sprPart3_Sheet1.Cells(i, 15).Text & " " & sprPart3_Sheet1.Cells(i, 16).Text & " " & sprPart3_Sheet1.Cells(i, 13).Text & " " & sprPart3_Sheet1.Cells(i, 17).Text & " " & sprPart3_Sheet1.Cells(i, 10).Text).ApplyCharacterFormat(charFormat)

                rowindex = rowindex + 1
            Next
        End If
        ' Both Annexure III totals come from textboxes, not from the table rows.
        bkEnd.MoveToBookmark("AnIIITotal1")
        bkEnd.InsertText(txtNominalInvest.Text).ApplyCharacterFormat(charFormat)
        bkEnd.MoveToBookmark("AnIIITotal2")
        bkEnd.InsertText(txtIncomeInv.Text).ApplyCharacterFormat(charFormat)

        ' The signature block repeats values already inserted in the main form: place, date,
        ' accountant name, address, membership number and firm registration number.
        bkEnd.MoveToBookmark("AnIIIPlace")
        bkEnd.InsertText(txtPlace.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnIIIDate")
        bkEnd.InsertText(txtdate.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnIIIName")
        bkEnd.InsertText(CboCAName.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnIIIAddess")
        bkEnd.InsertText(txtCAaddr.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnIIIMembershipNo")
        bkEnd.InsertText(txtmembership.Text).ApplyCharacterFormat(charFormat)

        bkEnd.MoveToBookmark("AnIIIFRN")
        bkEnd.InsertText(txtFirmRegNo.Text).ApplyCharacterFormat(charFormat)

        ' Removing the old file first lets Save write a fresh copy. If the file is open in another
        ' program, the delete can fail; because errors are skipped, execution still continues to
        ' the save.
        If File.Exists(targetFile) Then File.Delete(targetFile)
        doc.Save(targetFile)
        ' Closing releases the in-memory document. The file is then opened from disk.
        doc.Close()

        ' Opens the saved file with the application associated with .docx files.
        Process.Start(targetFile)
        ' Restores the cursor that was set to wait at the start.
        Me.Cursor = Cursors.Default


    End Sub
    ''' <summary>
    ''' While the pointer hovers over it, the Save button borrows btnGreen's background image.
    ''' Nothing in this code restores the previous image.
    ''' </summary>
    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        btnSave.BackgroundImage = btnGreen.BackgroundImage
    End Sub
End Class
