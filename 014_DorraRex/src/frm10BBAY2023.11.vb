' Fills a Word template for Form 10BB with the values on this form and its grid sheets, saves the
' result in the application's ITRWord folder and opens it. Preview10BB loads the template and
' points one BookmarksNavigator at it. It writes the text of each text box or combo box into a
' named bookmark, all in one bold 9-point Times New Roman format. Yes/no choices become a tick
' placed at either the _yes or the _no bookmark of a pair. Grid sheets are copied row by row into
' tables of the template's first section, chosen by position, with one Word row appended for each
' extra grid row. The PAN text box must be filled first, because the output file name is built
' from it.
Imports DorraRex.MySqlConnectors
Imports DorraRex.CommonProcedures
Imports DorraRex.ConstsgloFil
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole document in memory in one pass. It does bookmarks first, then the
    ''' fixed-position tables interleaved with more bookmarks, and only then deletes any previous
    ''' output and saves. Bookmarks and tables are located by name and index, so the order of the
    ''' blocks below does not matter to the result.
    ''' </summary>
    Private Sub Preview10BB()
        ' With On Error Resume Next, any statement that throws is skipped and execution continues
        ' with the next one. An example is a table index the template does not have. The export
        ' never stops part way, and the save, open and cursor steps at the end still run.
        On Error Resume Next
        ' The PAN is the only input checked, because it is part of the output file name. Every
        ' other field may be empty and then simply inserts empty text at its bookmark or table
        ' cell.
        If txtform10bnewPan.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            ' Leaves before the template is opened or any file is touched, so no document is
            ' created and the cursor is not reset here.
            Exit Sub
        End If
        ' The output name is the fixed prefix Form10BBNew-, then the PAN text, then " FY " and
        ' strFY, under ITRWord in the startup folder. A second preview for the same PAN and strFY
        ' therefore replaces the earlier file. If the ITRWord folder is absent, the save fails,
        ' and that error is skipped.
        Dim flName As Object = Application.StartupPath & "\ITRWord\Form10BBNew-" & txtform10bnewPan.Text & " FY " & strFY.ToString & ".docx"
        ' The template under Report in the startup folder is read into memory. Only this in-memory
        ' copy is filled, and the template file itself is never written back, so each call starts
        ' from an unfilled form.
        Dim doc As New Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath & "\Report\Form10BBNew", Syncfusion.DocIO.FormatType.Automatic)
        ' One navigator serves every bookmark. Each MoveToBookmark repositions it, so every
        ' InsertText writes at the bookmark named in the line just before it, and the pairs must
        ' stay together.
        Dim bkmkNav As Syncfusion.DocIO.DLS.BookmarksNavigator = New Syncfusion.DocIO.DLS.BookmarksNavigator(doc)
        ' A single format object is applied to every inserted bookmark text and table cell text.
        ' Changing the bold, size or font here restyles the whole output, while the template's own
        ' text keeps its formatting.
        Dim CharFormat As Syncfusion.DocIO.DLS.WCharacterFormat = New Syncfusion.DocIO.DLS.WCharacterFormat(doc)
        CharFormat.Bold = True
        CharFormat.FontSize = 9
        CharFormat.FontName = "Times New Roman"

        ' InsertText returns only the newly inserted range, and ApplyCharacterFormat styles that
        ' range. Text already present in the template around the bookmark is left as it was.
        bkmkNav.MoveToBookmark("form10bnewIorWe")
        bkmkNav.InsertText(cboform10bnewIorWe.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewverName")
        bkmkNav.InsertText(txtform10bnewverName.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewverDate")
        bkmkNav.InsertText(txtform10bnewverDate.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("autofilldropdown")
        bkmkNav.InsertText(cboautofilldropdown.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("autofillmyour")
        bkmkNav.InsertText(cboautofillmyour.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("autofillmyour1")
        bkmkNav.InsertText(cboautofillmyour1.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewautofillmyour1")
        bkmkNav.InsertText(cboform10bnewautofillmyour1.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewautofillmyour2")
        bkmkNav.InsertText(cboform10bnewautofillmyour2.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewmeus")
        bkmkNav.InsertText(cboform10bnewmeus.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewtextbook")
        bkmkNav.InsertText(txtform10bnewtextbook.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("autofillmyour3")
        bkmkNav.InsertText(cboautofillmyour3.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("autofillmyour31")
        bkmkNav.InsertText(cboautofillmyour31.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("meusautofill")
        bkmkNav.InsertText(cbomeusautofill.Text).ApplyCharacterFormat(CharFormat)

        ' Bookmark names mostly match the control names without their txt or cbo prefix. A few
        ' below take other names, so check the template when renaming either side.
        bkmkNav.MoveToBookmark("cboname")
        bkmkNav.InsertText(cboname.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewbalsheeDate")
        bkmkNav.InsertText(txtform10bnewbalsheeDate.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewincomeDate")
        bkmkNav.InsertText(txtform10bnewincomeDate.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewtextbook1")
        bkmkNav.InsertText(txtform10bnewtextbook1.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewPlace")
        bkmkNav.InsertText(txtform10bnewPlace.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewDate")
        bkmkNav.InsertText(txtform10bnewDate.Text).ApplyCharacterFormat(CharFormat)

        ' Here the bookmark and control names differ. FirmRegNo receives txtform10bnewFirmnum,
        ' FirmName receives txtFirmName and UDINNo receives txtUdin3CB, so a renamed control only
        ' needs the right-hand side changed.
        bkmkNav.MoveToBookmark("FirmRegNo")
        bkmkNav.InsertText(txtform10bnewFirmnum.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("FirmName")
        bkmkNav.InsertText(txtFirmName.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("UDINNo")
        bkmkNav.InsertText(txtUdin3CB.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewCaName")
        bkmkNav.InsertText(Cboform10bnewCaName.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewMemberShipNum")
        bkmkNav.InsertText(txtform10bnewMemberShipNum.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("txtCAFirmAddress")
        bkmkNav.InsertText(txtCAFirmAddress.Text).ApplyCharacterFormat(CharFormat)

        bkmkNav.MoveToBookmark("form10bnewPan")
        bkmkNav.InsertText(txtform10bnewPan.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewauditeeName")
        bkmkNav.InsertText(txtform10bnewauditeeName.Text).ApplyCharacterFormat(CharFormat)
        ' The combo's displayed Text is printed, not a selected value or index, so whatever the
        ' user typed or picked appears verbatim.
        bkmkNav.MoveToBookmark("AYBasic")
        bkmkNav.InsertText(cboAYBasic.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("Fromdate")
        bkmkNav.InsertText(txtFromdate.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("todate")
        bkmkNav.InsertText(txttodate.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("form10bnewauditeeAddress")
        bkmkNav.InsertText(txtform10bnewauditeeAddress.Text).ApplyCharacterFormat(CharFormat)

        bkmkNav.MoveToBookmark("otherAdd")
        ' cbootherAdd and the assembled address below go to separate bookmarks, so both print
        ' whatever the combo choice is.
        bkmkNav.InsertText(cbootherAdd.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("OtherAddress")
        bkmkNav.InsertText(txtaddrLine1.Text & " " & txtaddrLine2.Text & " " & cboarea.Text & " " & txtlocality.Text & Me.cbopostoffice.Text & " " & txtpostOffice.Text & Me.cbodistrict.Text & " " & txtdistrict.Text & cboBasicState.Text & " " & txtstate.Text & txtpincode.Text & " " & cboBasicCountry.Text).ApplyCharacterFormat(CharFormat)

        bkmkNav.MoveToBookmark("TypeofAuditee")
        bkmkNav.InsertText(cboform10bnewAuditeeDropdown.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("TypeofAuditeeOther")
        bkmkNav.InsertText(txtform10bnewAuditeeOthers.Text).ApplyCharacterFormat(CharFormat)
        ' This pair is decided by the combo's Text, not its index: only the text Yes ticks the yes
        ' bookmark. Any other text, including an empty box, ticks the no bookmark, so exactly one
        ' of the two gets the tick.
        If cboform10bnewLegalRadio.Text = "Yes" Then
            bkmkNav.MoveToBookmark("form10bnewLegalRadio_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("form10bnewLegalRadio_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        '---------------------form B.2 FAR Start
        Dim intRowNo As Short
        Dim TableCont As Syncfusion.DocIO.DLS.IWTable
        Dim intColNo As Short

        ' The grid's NonEmptyRowCount is taken as the number of rows to copy from grid row 0. With
        ' no filled rows this becomes -1 and the loop body never runs, leaving the template's
        ' table exactly as it was.
        Dim ARowCount As Short = sprManagement1_Sheet1.NonEmptyRowCount - 1
        intRowNo = 0

        ' Worked example with 3 grid rows: ARowCount is 2. Pass 0 writes Word row 3 and appends a
        ' row, pass 1 writes row 4 and appends one, and pass 2 writes row 5 and appends none. The
        ' table gains two rows for three grid rows, and the writes only land on the appended rows
        ' when the template table's last row is index 3, because AddRow always appends at the end.
        For intRowNo = 0 To ARowCount
            'Add Row to Word Table
            TableCont = doc.Sections(0).Tables(4)
            ' intColNo holds the Word row index, not a column. The offset of 3 leaves template
            ' rows 0 to 2 of table 4 untouched.
            intColNo = intRowNo + 3
            ' No row is appended on the last pass, so the finished table has no spare empty row.
            ' Each pass relies on the row it writes having been appended by the previous pass or
            ' supplied by the template.
            If (intRowNo < sprManagement1_Sheet1.NonEmptyRowCount - 1) Then TableCont.AddRow(True, True)
            ' Word column 0 gets a 1-based serial number from the loop index rather than a grid
            ' value. AddParagraph adds a new paragraph to the cell, so any paragraph the template
            ' cell already holds stays above the inserted text.
            TableCont(intColNo, 0).AddParagraph.AppendText((intRowNo + 1).ToString).ApplyCharacterFormat(CharFormat)
            ' Grid columns 0 to 8 fill Word columns 1 to 9, each shifted by one place to make room
            ' for the serial number in column 0.
            TableCont(intColNo, 1).AddParagraph.AppendText(sprManagement1_Sheet1.Cells(intRowNo, 0).Text).ApplyCharacterFormat(CharFormat)
            TableCont(intColNo, 2).AddParagraph.AppendText(sprManagement1_Sheet1.Cells(intRowNo, 1).Text).ApplyCharacterFormat(CharFormat)
            TableCont(intColNo, 3).AddParagraph.AppendText(sprManagement1_Sheet1.Cells(intRowNo, 2).Text).ApplyCharacterFormat(CharFormat)
            TableCont(intColNo, 4).AddParagraph.AppendText(sprManagement1_Sheet1.Cells(intRowNo, 3).Text).ApplyCharacterFormat(CharFormat)
            TableCont(intColNo, 5).AddParagraph.AppendText(sprManagement1_Sheet1.Cells(intRowNo, 4).Text).ApplyCharacterFormat(CharFormat)
            TableCont(intColNo, 6).AddParagraph.AppendText(sprManagement1_Sheet1.Cells(intRowNo, 5).Text).ApplyCharacterFormat(CharFormat)
            TableCont(intColNo, 7).AddParagraph.AppendText(sprManagement1_Sheet1.Cells(intRowNo, 6).Text).ApplyCharacterFormat(CharFormat)
            TableCont(intColNo, 8).AddParagraph.AppendText(sprManagement1_Sheet1.Cells(intRowNo, 7).Text).ApplyCharacterFormat(CharFormat)
            TableCont(intColNo, 9).AddParagraph.AppendText(sprManagement1_Sheet1.Cells(intRowNo, 8).Text).ApplyCharacterFormat(CharFormat)
            ' Word column 10 joins grid cells in the order 10, 11, 13, 14, 15, 16, 12, 9 with
            ' single spaces between them. Empty cells still contribute their separator, so a row
            ' with gaps prints doubled spaces.
            TableCont(intColNo, 10).AddParagraph.AppendText(sprManagement1_Sheet1.Cells(intRowNo, 10).Text & " " & sprManagement1_Sheet1.Cells(intRowNo, 11).Text & " " & sprManagement1_Sheet1.Cells(intRowNo, 13).Text & " " & sprManagement1_Sheet1.Cells(intRowNo, 14).Text & " " & sprManagement1_Sheet1.Cells(intRowNo, 15).Text & " " & sprManagement1_Sheet1.Cells(intRowNo, 16).Text & " " & sprManagement1_Sheet1.Cells(intRowNo, 12).Text & " " & sprManagement1_Sheet1.Cells(intRowNo, 9).Text).ApplyCharacterFormat(CharFormat)
            intColNo = intColNo + 1
        Next
        '---------------------form B.2 far end

        '---------------------form B.3 Banking start
        Dim intRowNo1 As Short
        Dim TableCont1 As Syncfusion.DocIO.DLS.IWTable
        Dim intColNo1 As Short

        ' Same row-copy pattern as the block above, here from sprManagement2_Sheet1 into table 5
        ' of the first section, with the same offset of 3 and the same reliance on the template's
        ' last row being index 3.
        Dim ARowCount1 As Short = sprManagement2_Sheet1.NonEmptyRowCount - 1
        intRowNo1 = 0

        For intRowNo1 = 0 To ARowCount1
            'Add Row to Word Table
            TableCont1 = doc.Sections(0).Tables(5)
            ' The offset of 3 leaves rows 0 to 2 of table 5 untouched, matching the table above.
            intColNo1 = intRowNo1 + 3
            If (intRowNo1 < sprManagement2_Sheet1.NonEmptyRowCount - 1) Then TableCont1.AddRow(True, True)
            TableCont1(intColNo1, 0).AddParagraph.AppendText((intRowNo1 + 1).ToString).ApplyCharacterFormat(CharFormat)
            ' Grid column 0 fills Word column 1 after the serial number. Grid column 1 is not
            ' read, and Word columns 2 to 7 take grid columns 2 to 7 one to one.
            TableCont1(intColNo1, 1).AddParagraph.AppendText(sprManagement2_Sheet1.Cells(intRowNo1, 0).Text).ApplyCharacterFormat(CharFormat)
            TableCont1(intColNo1, 2).AddParagraph.AppendText(sprManagement2_Sheet1.Cells(intRowNo1, 2).Text).ApplyCharacterFormat(CharFormat)
            TableCont1(intColNo1, 3).AddParagraph.AppendText(sprManagement2_Sheet1.Cells(intRowNo1, 3).Text).ApplyCharacterFormat(CharFormat)
            TableCont1(intColNo1, 4).AddParagraph.AppendText(sprManagement2_Sheet1.Cells(intRowNo1, 4).Text).ApplyCharacterFormat(CharFormat)
            TableCont1(intColNo1, 5).AddParagraph.AppendText(sprManagement2_Sheet1.Cells(intRowNo1, 5).Text).ApplyCharacterFormat(CharFormat)
            TableCont1(intColNo1, 6).AddParagraph.AppendText(sprManagement2_Sheet1.Cells(intRowNo1, 6).Text).ApplyCharacterFormat(CharFormat)
            TableCont1(intColNo1, 7).AddParagraph.AppendText(sprManagement2_Sheet1.Cells(intRowNo1, 7).Text).ApplyCharacterFormat(CharFormat)
            ' Word column 8 joins grid cells in the order 9, 10, 12, 13, 14, 15, 11, 8 with single
            ' spaces, the same layout as the joined column of the previous table but one grid
            ' column earlier.
            TableCont1(intColNo1, 8).AddParagraph.AppendText(sprManagement2_Sheet1.Cells(intRowNo1, 9).Text & " " & sprManagement2_Sheet1.Cells(intRowNo1, 10).Text & " " & sprManagement2_Sheet1.Cells(intRowNo1, 12).Text & " " & sprManagement2_Sheet1.Cells(intRowNo1, 13).Text & " " & sprManagement2_Sheet1.Cells(intRowNo1, 14).Text & " " & sprManagement2_Sheet1.Cells(intRowNo1, 15).Text & " " & sprManagement2_Sheet1.Cells(intRowNo1, 11).Text & " " & sprManagement2_Sheet1.Cells(intRowNo1, 8).Text).ApplyCharacterFormat(CharFormat)
            intColNo1 = intColNo1 + 1
        Next
        '---------------------form B.3 Banking end

        If cbocom10i.SelectedIndex = 0 Then
            ' Index-based yes/no pairs: the _yes bookmark is ticked only when the first item
            ' (index 0) is selected. Any other index ticks _no, including -1 when nothing is
            ' chosen, so an untouched combo prints as No.
            bkmkNav.MoveToBookmark("com10i_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("com10i_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        ' The masked box's Text is inserted as displayed. No date parsing or reformatting happens
        ' here.
        bkmkNav.MoveToBookmark("mskDate10ii")
        bkmkNav.InsertText(mskDate10ii.Text).ApplyCharacterFormat(CharFormat)
        If cbocom10iii.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("com10iii_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("com10iii_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("mskdate10iv")
        bkmkNav.InsertText(mskdate10iv.Text).ApplyCharacterFormat(CharFormat)

        ' The book11 pairs follow the same index rule: item 0 ticks _yes, and everything else,
        ' including no selection, ticks _no.
        If cbobook11i.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("book11i_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("book11i_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        If cbobook11ii.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("book11ii_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("book11ii_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        ' Unlike OtherAddress above, this address goes out one field per bookmark, so spacing and
        ' order come from the template, not from string joins.
        bkmkNav.MoveToBookmark("bookflat")
        bkmkNav.InsertText(txtbookflat.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("bookroad")
        bkmkNav.InsertText(txtbookroad.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("bookPin")
        bkmkNav.InsertText(txtbookPin.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("bookPost")
        bkmkNav.InsertText(cbobookPost.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("booklocality")
        bkmkNav.InsertText(cbobooklocality.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("bookdistrict")
        bkmkNav.InsertText(cbobookdistrict.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("bookState")
        bkmkNav.InsertText(cbobookState.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("bookcountry")
        bkmkNav.InsertText(cbobookcountry.Text).ApplyCharacterFormat(CharFormat)
        ' The bookmark is named databookb while the control is mskdatabookb, and the next pair
        ' uses datebookc. Keep these spellings in step with the template.
        bkmkNav.MoveToBookmark("databookb")
        bkmkNav.InsertText(mskdatabookb.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("datebookc")
        bkmkNav.InsertText(mskdatebookc.Text).ApplyCharacterFormat(CharFormat)
        ' Single yes/no pair for VC12, using the same index rule: index 0 ticks VC12_yes, and any
        ' other index ticks VC12_no.
        If cboVC12.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("VC12_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("VC12_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        ' Values and totals such as TotalVC15, TotalVC20 and TotaVC22 are copied from their text
        ' boxes as typed. Nothing is added up here, so the printed totals are whatever the form
        ' shows, not sums of the printed lines.
        bkmkNav.MoveToBookmark("VC13")
        bkmkNav.InsertText(txtVC13.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("VC14")
        bkmkNav.InsertText(txtVC14.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("TotalVC15")
        bkmkNav.InsertText(txtTotalVC15.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("VC16")
        bkmkNav.InsertText(txtVC16.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("VC17")
        bkmkNav.InsertText(txtVC17.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("VC18")
        bkmkNav.InsertText(txtVC18.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("VC19")
        bkmkNav.InsertText(txtVC19.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("TotalVC20")
        bkmkNav.InsertText(txtTotalVC20.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("VC21")
        bkmkNav.InsertText(txtVC21.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("TotaVC22")
        bkmkNav.InsertText(txtTotaVC22.Text).ApplyCharacterFormat(CharFormat)

        ' The AI23 items and their total TotalAI23iv are copied as text. TotalAI23iv is not
        ' recomputed from items i to iii.
        bkmkNav.MoveToBookmark("AI23i")
        bkmkNav.InsertText(txtAI23i.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AI23ii")
        bkmkNav.InsertText(txtAI23ii.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AI23iii")
        bkmkNav.InsertText(txtAI23iii.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("TotalAI23iv")
        bkmkNav.InsertText(txtTotalAI23iv.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AI23v")
        bkmkNav.InsertText(txtAI23v.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AI23vi")
        bkmkNav.InsertText(txtAI23vi.Text).ApplyCharacterFormat(CharFormat)

        ' The AD23 block, including TotalAD23xvi, is copied text box by text box. As with the
        ' other totals, no arithmetic is done in this method.
        bkmkNav.MoveToBookmark("AD23vii")
        bkmkNav.InsertText(txtAD23vii.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AD23viii")
        bkmkNav.InsertText(txtAD23viii.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AD23ix")
        bkmkNav.InsertText(txtAD23ix.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AD23x")
        bkmkNav.InsertText(txtAD23x.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AD23xi")
        bkmkNav.InsertText(txtAD23xi.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AD23xii")
        bkmkNav.InsertText(txtAD23xii.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AD23xiii")
        bkmkNav.InsertText(txtAD23xiii.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AD23xiv")
        bkmkNav.InsertText(txtAD23xiv.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AD23xv")
        bkmkNav.InsertText(txtAD23xv.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("TotalAD23xvi")
        bkmkNav.InsertText(txtTotalAD23xvi.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AD23xvii")
        bkmkNav.InsertText(txtAD23xvii.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AD23xviii")
        bkmkNav.InsertText(txtAD23xviii.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("AD23xix")
        bkmkNav.InsertText(txtAD23xix.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("total24")
        bkmkNav.InsertText(txttotal24.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("txt25")
        bkmkNav.InsertText(txt25.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("txt26")
        bkmkNav.InsertText(txt26.Text).ApplyCharacterFormat(CharFormat)

        ' The 27A to 27F values and the free-text 27FSpecify box go to separate bookmarks, so the
        ' specify text prints even when 27F is empty.
        bkmkNav.MoveToBookmark("txt27A")
        bkmkNav.InsertText(txt27A.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("txt27B")
        bkmkNav.InsertText(txt27B.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("txt27C")
        bkmkNav.InsertText(txt27C.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("txt27D")
        bkmkNav.InsertText(txt27D.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("txt27E")
        bkmkNav.InsertText(txt27E.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("txt27F")
        bkmkNav.InsertText(txt27F.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("txt27FSpecify")
        bkmkNav.InsertText(txt27FSpecify.Text).ApplyCharacterFormat(CharFormat)

        ' TABLE FORM 27 B41 FOR SPEICY PERSON START
        Dim intRowNo11 As Short
        Dim TableCont11 As Syncfusion.DocIO.DLS.IWTable
        Dim intColNo11 As Short
        ' Row count for the SprSpecifyPers41 grid, copied into table 11 of the first section. With
        ' no filled rows the loop is skipped and the template table is left as it was.
        Dim ARowCount12 As Short = SprSpecifyPers41_Sheet1.NonEmptyRowCount - 1
        intRowNo11 = 0
        For intRowNo11 = 0 To ARowCount12
            'Add Row to Word Table
            TableCont11 = doc.Sections(0).Tables(11)
            ' The offset of 3 matches the earlier tables, so table 11 is also expected to end at
            ' row index 3 before filling.
            intColNo11 = intRowNo11 + 3
            ' A row is appended on every pass except the last, the same growth as the earlier
            ' tables: n grid rows add n-1 Word rows.
            If (intRowNo11 < SprSpecifyPers41_Sheet1.NonEmptyRowCount - 1) Then TableCont11.AddRow(True, True)
            TableCont11(intColNo11, 0).AddParagraph.AppendText((intRowNo11 + 1).ToString).ApplyCharacterFormat(CharFormat)
            ' Grid columns 0 to 3 fill Word columns 1 to 4 after the serial number in column 0.
            TableCont11(intColNo11, 1).AddParagraph.AppendText(SprSpecifyPers41_Sheet1.Cells(intRowNo11, 0).Text).ApplyCharacterFormat(CharFormat)
            TableCont11(intColNo11, 2).AddParagraph.AppendText(SprSpecifyPers41_Sheet1.Cells(intRowNo11, 1).Text).ApplyCharacterFormat(CharFormat)
            TableCont11(intColNo11, 3).AddParagraph.AppendText(SprSpecifyPers41_Sheet1.Cells(intRowNo11, 2).Text).ApplyCharacterFormat(CharFormat)
            TableCont11(intColNo11, 4).AddParagraph.AppendText(SprSpecifyPers41_Sheet1.Cells(intRowNo11, 3).Text).ApplyCharacterFormat(CharFormat)
            ' Word column 5 joins grid cells in the order 5, 6, 9, 8, 10, 11, 7, 4 with single
            ' spaces. Word column 6 then takes grid column 12 on its own.
            TableCont11(intColNo11, 5).AddParagraph.AppendText(SprSpecifyPers41_Sheet1.Cells(intRowNo11, 5).Text & " " & SprSpecifyPers41_Sheet1.Cells(intRowNo11, 6).Text & " " & SprSpecifyPers41_Sheet1.Cells(intRowNo11, 9).Text & " " & SprSpecifyPers41_Sheet1.Cells(intRowNo11, 8).Text & " " & SprSpecifyPers41_Sheet1.Cells(intRowNo11, 10).Text & " " & SprSpecifyPers41_Sheet1.Cells(intRowNo11, 11).Text & " " & SprSpecifyPers41_Sheet1.Cells(intRowNo11, 7).Text & " " & SprSpecifyPers41_Sheet1.Cells(intRowNo11, 4).Text).ApplyCharacterFormat(CharFormat)
            TableCont11(intColNo11, 6).AddParagraph.AppendText(SprSpecifyPers41_Sheet1.Cells(intRowNo11, 12).Text).ApplyCharacterFormat(CharFormat)
            intColNo11 = intColNo11 + 1
        Next
        ' TABLE FORM 27 B41 FOR SPEICY PERSON END

        If cbo29a.SelectedIndex = 0 Then
            ' The 29a to 29h and 30 to 31 answers use the index rule: item 0 ticks _yes, and any
            ' other index or no selection ticks _no. Each answer is followed by its own text box.
            bkmkNav.MoveToBookmark("cbo29a_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo29a_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        ' The detail text box is inserted whatever the yes/no answer, so text typed under a No
        ' answer still prints.
        bkmkNav.MoveToBookmark("txt29a")
        bkmkNav.InsertText(txt29a.Text).ApplyCharacterFormat(CharFormat)
        If cbo29b.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo29b_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo29b_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt29b")
        bkmkNav.InsertText(txt29b.Text).ApplyCharacterFormat(CharFormat)
        If cbo29c.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo29c_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo29c_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt29c")
        bkmkNav.InsertText(txt29c.Text).ApplyCharacterFormat(CharFormat)
        If cbo29d.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo29d_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo29d_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt29d")
        bkmkNav.InsertText(txt29d.Text).ApplyCharacterFormat(CharFormat)
        If cbo29e.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo29e_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo29e_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt29e")
        bkmkNav.InsertText(txt29e.Text).ApplyCharacterFormat(CharFormat)
        If cbo29f.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo29f_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo29f_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt29f")
        bkmkNav.InsertText(txt29f.Text).ApplyCharacterFormat(CharFormat)
        If cbo29g.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo29g_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo29g_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt29g")
        bkmkNav.InsertText(txt29g.Text).ApplyCharacterFormat(CharFormat)
        If cbo29h.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo29h_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo29h_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt29h")
        bkmkNav.InsertText(txt29h.Text).ApplyCharacterFormat(CharFormat)
        ' Question 30 repeats the pattern: its combo picks the tick and txt30 always follows.
        If cbo30.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo30_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo30_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt30")
        bkmkNav.InsertText(txt30.Text).ApplyCharacterFormat(CharFormat)
        If cbo30a.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo30a_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo30a_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt30a")
        bkmkNav.InsertText(txt30a.Text).ApplyCharacterFormat(CharFormat)
        If cbo30b.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo30b_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo30b_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt30b")
        bkmkNav.InsertText(txt30b.Text).ApplyCharacterFormat(CharFormat)
        If cbo30c.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo30c_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo30c_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt30c")
        bkmkNav.InsertText(txt30c.Text).ApplyCharacterFormat(CharFormat)
        If cbo30d.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo30d_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo30d_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt30d")
        bkmkNav.InsertText(txt30d.Text).ApplyCharacterFormat(CharFormat)

        If cbo30e.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo30e_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo30e_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt30e")
        bkmkNav.InsertText(txt30e.Text).ApplyCharacterFormat(CharFormat)
        If cbo30f.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo30f_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo30f_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt30f")
        bkmkNav.InsertText(txt30f.Text).ApplyCharacterFormat(CharFormat)
        ' Question 31 uses the same index rule as the 29 and 30 pairs, and txt31 is inserted after
        ' it whatever the answer.
        If cbo31.SelectedIndex = 0 Then
            bkmkNav.MoveToBookmark("cbo31_yes")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        Else
            bkmkNav.MoveToBookmark("cbo31_no")
            bkmkNav.InsertText("√").ApplyCharacterFormat(CharFormat)
        End If
        bkmkNav.MoveToBookmark("txt31")
        bkmkNav.InsertText(txt31.Text).ApplyCharacterFormat(CharFormat)
        ' cbo32 and cbo32C are printed as their combo Text, not converted into ticks like the
        ' yes/no pairs above.
        bkmkNav.MoveToBookmark("cbo32")
        bkmkNav.InsertText(cbo32.Text).ApplyCharacterFormat(CharFormat)
        bkmkNav.MoveToBookmark("cbo32C")
        bkmkNav.InsertText(cbo32C.Text).ApplyCharacterFormat(CharFormat)

        '---------------------form Schedule TDS Disallowance Section A start
        Dim intRowNoSchTDSDisA As Short
        Dim TableContSchTDSDisA As Syncfusion.DocIO.DLS.IWTable
        Dim intColNoSchTDSDisA As Short

        ' Row count for sprSchTDSdisallowA_Sheet1, copied into table 8 of the first section. An
        ' empty grid skips the loop.
        Dim ARowCountSchTDSDisA As Short = sprSchTDSdisallowA_Sheet1.NonEmptyRowCount - 1
        intRowNoSchTDSDisA = 0

        For intRowNoSchTDSDisA = 0 To ARowCountSchTDSDisA
            'Add Row to Word Table
            TableContSchTDSDisA = doc.Sections(0).Tables(8)
            ' This table uses an offset of 4, not 3: writes start at Word row 4, so template rows
            ' 0 to 3 stay untouched and the template table must end at row index 4 for appended
            ' rows to line up.
            intColNoSchTDSDisA = intRowNoSchTDSDisA + 4
            If (intRowNoSchTDSDisA < sprSchTDSdisallowA_Sheet1.NonEmptyRowCount - 1) Then TableContSchTDSDisA.AddRow(True, True)
            ' Serial number in Word column 0, then grid columns 0 to 3 into Word columns 1 to 4.
            TableContSchTDSDisA(intColNoSchTDSDisA, 0).AddParagraph.AppendText((intRowNoSchTDSDisA + 1).ToString).ApplyCharacterFormat(CharFormat)
            TableContSchTDSDisA(intColNoSchTDSDisA, 1).AddParagraph.AppendText(sprSchTDSdisallowA_Sheet1.Cells(intRowNoSchTDSDisA, 0).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSDisA(intColNoSchTDSDisA, 2).AddParagraph.AppendText(sprSchTDSdisallowA_Sheet1.Cells(intRowNoSchTDSDisA, 1).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSDisA(intColNoSchTDSDisA, 3).AddParagraph.AppendText(sprSchTDSdisallowA_Sheet1.Cells(intRowNoSchTDSDisA, 2).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSDisA(intColNoSchTDSDisA, 4).AddParagraph.AppendText(sprSchTDSdisallowA_Sheet1.Cells(intRowNoSchTDSDisA, 3).Text).ApplyCharacterFormat(CharFormat)
            ' Word column 5 joins grid columns 4 and 5 with one space, and Word column 6 takes
            ' grid column 6.
            TableContSchTDSDisA(intColNoSchTDSDisA, 5).AddParagraph.AppendText(sprSchTDSdisallowA_Sheet1.Cells(intRowNoSchTDSDisA, 4).Text & " " & sprSchTDSdisallowA_Sheet1.Cells(intRowNoSchTDSDisA, 5).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSDisA(intColNoSchTDSDisA, 6).AddParagraph.AppendText(sprSchTDSdisallowA_Sheet1.Cells(intRowNoSchTDSDisA, 6).Text).ApplyCharacterFormat(CharFormat)
            intColNoSchTDSDisA = intColNoSchTDSDisA + 1
        Next
        '---------------------form Schedule TDS Disallowance Section A end

        '---------------------form Schedule TDS Disallowance Section B start
        Dim intRowNoSchTDSDisB As Short
        Dim TableContSchTDSDisB As Syncfusion.DocIO.DLS.IWTable
        Dim intColNoSchTDSDisB As Short

        ' Row count for sprSchTDSdisallowB_Sheet1, written into table 9 with the usual offset of
        ' 3.
        Dim ARowCountSchTDSDisB As Short = sprSchTDSdisallowB_Sheet1.NonEmptyRowCount - 1
        intRowNoSchTDSDisB = 0

        For intRowNoSchTDSDisB = 0 To ARowCountSchTDSDisB
            'Add Row to Word Table
            TableContSchTDSDisB = doc.Sections(0).Tables(9)
            intColNoSchTDSDisB = intRowNoSchTDSDisB + 3
            ' The append-on-every-pass-but-the-last rule applies here too. Three grid rows fill
            ' Word rows 3, 4 and 5 and add two rows.
            If (intRowNoSchTDSDisB < sprSchTDSdisallowB_Sheet1.NonEmptyRowCount - 1) Then TableContSchTDSDisB.AddRow(True, True)
            TableContSchTDSDisB(intColNoSchTDSDisB, 0).AddParagraph.AppendText((intRowNoSchTDSDisB + 1).ToString).ApplyCharacterFormat(CharFormat)
            TableContSchTDSDisB(intColNoSchTDSDisB, 1).AddParagraph.AppendText(sprSchTDSdisallowB_Sheet1.Cells(intRowNoSchTDSDisB, 0).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSDisB(intColNoSchTDSDisB, 2).AddParagraph.AppendText(sprSchTDSdisallowB_Sheet1.Cells(intRowNoSchTDSDisB, 1).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSDisB(intColNoSchTDSDisB, 3).AddParagraph.AppendText(sprSchTDSdisallowB_Sheet1.Cells(intRowNoSchTDSDisB, 2).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSDisB(intColNoSchTDSDisB, 4).AddParagraph.AppendText(sprSchTDSdisallowB_Sheet1.Cells(intRowNoSchTDSDisB, 3).Text).ApplyCharacterFormat(CharFormat)
            ' Word column 5 joins grid columns 4 and 5 with one space. Grid columns 6 to 8 then
            ' map one to one onto Word columns 6 to 8.
            TableContSchTDSDisB(intColNoSchTDSDisB, 5).AddParagraph.AppendText(sprSchTDSdisallowB_Sheet1.Cells(intRowNoSchTDSDisB, 4).Text & " " & sprSchTDSdisallowB_Sheet1.Cells(intRowNoSchTDSDisB, 5).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSDisB(intColNoSchTDSDisB, 6).AddParagraph.AppendText(sprSchTDSdisallowB_Sheet1.Cells(intRowNoSchTDSDisB, 6).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSDisB(intColNoSchTDSDisB, 7).AddParagraph.AppendText(sprSchTDSdisallowB_Sheet1.Cells(intRowNoSchTDSDisB, 7).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSDisB(intColNoSchTDSDisB, 8).AddParagraph.AppendText(sprSchTDSdisallowB_Sheet1.Cells(intRowNoSchTDSDisB, 8).Text).ApplyCharacterFormat(CharFormat)

            intColNoSchTDSDisB = intColNoSchTDSDisB + 1
        Next
        '---------------------form Schedule TDS Disallowance Section B end

        '---------------------form Schedule 40A3 	Disallowance of payment exceding Rs 10000/- made other than by crossed al cheque or crossed bank draft start
        Dim intRowNoSch40A3 As Short
        Dim TableContSch40A3 As Syncfusion.DocIO.DLS.IWTable
        Dim intColNoSch40A3 As Short

        ' Row count for sprSch40A3_Sheet1, written into table 13 with an offset of 3.
        Dim ARowCountSch40A3 As Short = sprSch40A3_Sheet1.NonEmptyRowCount - 1
        intRowNoSch40A3 = 0

        For intRowNoSch40A3 = 0 To ARowCountSch40A3
            'Add Row to Word Table
            TableContSch40A3 = doc.Sections(0).Tables(13)
            intColNoSch40A3 = intRowNoSch40A3 + 3
            If (intRowNoSch40A3 < sprSch40A3_Sheet1.NonEmptyRowCount - 1) Then TableContSch40A3.AddRow(True, True)
            TableContSch40A3(intColNoSch40A3, 0).AddParagraph.AppendText((intRowNoSch40A3 + 1).ToString).ApplyCharacterFormat(CharFormat)
            TableContSch40A3(intColNoSch40A3, 1).AddParagraph.AppendText(sprSch40A3_Sheet1.Cells(intRowNoSch40A3, 0).Text).ApplyCharacterFormat(CharFormat)
            TableContSch40A3(intColNoSch40A3, 2).AddParagraph.AppendText(sprSch40A3_Sheet1.Cells(intRowNoSch40A3, 1).Text).ApplyCharacterFormat(CharFormat)
            TableContSch40A3(intColNoSch40A3, 3).AddParagraph.AppendText(sprSch40A3_Sheet1.Cells(intRowNoSch40A3, 2).Text).ApplyCharacterFormat(CharFormat)
            TableContSch40A3(intColNoSch40A3, 4).AddParagraph.AppendText(sprSch40A3_Sheet1.Cells(intRowNoSch40A3, 3).Text).ApplyCharacterFormat(CharFormat)
            ' Grid columns 4 and 5 are joined here with two spaces, not the single space used in
            ' the TDS tables.
            TableContSch40A3(intColNoSch40A3, 5).AddParagraph.AppendText(sprSch40A3_Sheet1.Cells(intRowNoSch40A3, 4).Text & "  " & sprSch40A3_Sheet1.Cells(intRowNoSch40A3, 5).Text).ApplyCharacterFormat(CharFormat)
            TableContSch40A3(intColNoSch40A3, 6).AddParagraph.AppendText(sprSch40A3_Sheet1.Cells(intRowNoSch40A3, 6).Text).ApplyCharacterFormat(CharFormat)
            intColNoSch40A3 = intColNoSch40A3 + 1
        Next
        '---------------------form Schedule 40A3 	Disallowance of payment exceding Rs 10000/- made other than by crossed al cheque or crossed bank draft end

        '---------------------form Schedule 40A3A Disallowance of payment exceeding Rs. 35000/- made other than by crossed aaccount payee cheque or drawn on a bank or account payee bank draft or by ECS not deposites on or before due date start
        Dim intRowNoSch40A3A As Short
        Dim TableContSch40A3A As Syncfusion.DocIO.DLS.IWTable
        Dim intColNoSch40A3A As Short

        ' Row count for sprSch40A3A_Sheet1, written into table 14 with an offset of 3.
        Dim ARowCountSch40A3A As Short = sprSch40A3A_Sheet1.NonEmptyRowCount - 1
        intRowNoSch40A3A = 0

        For intRowNoSch40A3A = 0 To ARowCountSch40A3A
            'Add Row to Word Table
            TableContSch40A3A = doc.Sections(0).Tables(14)
            intColNoSch40A3A = intRowNoSch40A3A + 3
            If (intRowNoSch40A3A < sprSch40A3A_Sheet1.NonEmptyRowCount - 1) Then TableContSch40A3A.AddRow(True, True)
            TableContSch40A3A(intColNoSch40A3A, 0).AddParagraph.AppendText((intRowNoSch40A3A + 1).ToString).ApplyCharacterFormat(CharFormat)
            ' Grid column 0 is not read and Word column 4 is not written. Grid columns 1 to 3 fill
            ' Word columns 1 to 3, grid columns 4 and 5 joined with two spaces fill Word column 5,
            ' and grid column 6 fills Word column 6.
            TableContSch40A3A(intColNoSch40A3A, 1).AddParagraph.AppendText(sprSch40A3A_Sheet1.Cells(intRowNoSch40A3A, 1).Text).ApplyCharacterFormat(CharFormat)
            TableContSch40A3A(intColNoSch40A3A, 2).AddParagraph.AppendText(sprSch40A3A_Sheet1.Cells(intRowNoSch40A3A, 2).Text).ApplyCharacterFormat(CharFormat)
            TableContSch40A3A(intColNoSch40A3A, 3).AddParagraph.AppendText(sprSch40A3A_Sheet1.Cells(intRowNoSch40A3A, 3).Text).ApplyCharacterFormat(CharFormat)
            TableContSch40A3A(intColNoSch40A3A, 5).AddParagraph.AppendText(sprSch40A3A_Sheet1.Cells(intRowNoSch40A3A, 4).Text & "  " & sprSch40A3A_Sheet1.Cells(intRowNoSch40A3A, 5).Text).ApplyCharacterFormat(CharFormat)
            TableContSch40A3A(intColNoSch40A3A, 6).AddParagraph.AppendText(sprSch40A3A_Sheet1.Cells(intRowNoSch40A3A, 6).Text).ApplyCharacterFormat(CharFormat)
            intColNoSch40A3A = intColNoSch40A3A + 1
        Next
        '---------------------form Schedule 40A3A Disallowance of payment exceeding Rs. 35000/- made other than by crossed aaccount payee cheque or drawn on a bank or account payee bank draft or by ECS not deposites on or before due date end

        '---------------------form Schedule 10AA,32AB etc 	TDS on TCS Sheet no 22 Start
        Dim intRowNoSchTDSTCS As Short
        Dim TableContSchTDSTCS As Syncfusion.DocIO.DLS.IWTable
        Dim intColNoSchTDSTCS As Short

        ' Row count for sprSchTDSTCS_Sheet1, written into table 15 with an offset of 3.
        Dim ARowCountSchTDSTCS As Short = sprSchTDSTCS_Sheet1.NonEmptyRowCount - 1
        intRowNoSchTDSTCS = 0

        For intRowNoSchTDSTCS = 0 To ARowCountSchTDSTCS
            'Add Row to Word Table
            TableContSchTDSTCS = doc.Sections(0).Tables(15)
            intColNoSchTDSTCS = intRowNoSchTDSTCS + 3
            If (intRowNoSchTDSTCS < sprSchTDSTCS_Sheet1.NonEmptyRowCount - 1) Then TableContSchTDSTCS.AddRow(True, True)
            ' Unlike the earlier loops, Word column 0 takes grid column 0 directly instead of a
            ' generated serial number. Grid columns 0 to 9 map one to one onto Word columns 0 to
            ' 9.
            TableContSchTDSTCS(intColNoSchTDSTCS, 0).AddParagraph.AppendText(sprSchTDSTCS_Sheet1.Cells(intRowNoSchTDSTCS, 0).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSTCS(intColNoSchTDSTCS, 1).AddParagraph.AppendText(sprSchTDSTCS_Sheet1.Cells(intRowNoSchTDSTCS, 1).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSTCS(intColNoSchTDSTCS, 2).AddParagraph.AppendText(sprSchTDSTCS_Sheet1.Cells(intRowNoSchTDSTCS, 2).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSTCS(intColNoSchTDSTCS, 3).AddParagraph.AppendText(sprSchTDSTCS_Sheet1.Cells(intRowNoSchTDSTCS, 3).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSTCS(intColNoSchTDSTCS, 4).AddParagraph.AppendText(sprSchTDSTCS_Sheet1.Cells(intRowNoSchTDSTCS, 4).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSTCS(intColNoSchTDSTCS, 5).AddParagraph.AppendText(sprSchTDSTCS_Sheet1.Cells(intRowNoSchTDSTCS, 5).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSTCS(intColNoSchTDSTCS, 6).AddParagraph.AppendText(sprSchTDSTCS_Sheet1.Cells(intRowNoSchTDSTCS, 6).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSTCS(intColNoSchTDSTCS, 7).AddParagraph.AppendText(sprSchTDSTCS_Sheet1.Cells(intRowNoSchTDSTCS, 7).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSTCS(intColNoSchTDSTCS, 8).AddParagraph.AppendText(sprSchTDSTCS_Sheet1.Cells(intRowNoSchTDSTCS, 8).Text).ApplyCharacterFormat(CharFormat)
            TableContSchTDSTCS(intColNoSchTDSTCS, 9).AddParagraph.AppendText(sprSchTDSTCS_Sheet1.Cells(intRowNoSchTDSTCS, 9).Text).ApplyCharacterFormat(CharFormat)

            intColNoSchTDSTCS = intColNoSchTDSTCS + 1
        Next
        '---------------------form Schedule 10AA,32AB etc 	TDS on TCS Sheet no 22 end

        '---------------------form Details of State wise TDS deposited in respect of asses  start
        Dim intRowNoStateTDSTCS As Short
        Dim TableContStateTDSTCS As Syncfusion.DocIO.DLS.IWTable
        Dim intColNoStateTDSTCS As Short

        ' Row count for sprStateTDSTCS_Sheet1, written into table 16 with an offset of 3. Grid
        ' columns 0 to 4 map one to one onto Word columns 0 to 4, with no serial number column.
        Dim ARowCountStateTDSTCS As Short = sprStateTDSTCS_Sheet1.NonEmptyRowCount - 1
        intRowNoStateTDSTCS = 0

        For intRowNoStateTDSTCS = 0 To ARowCountStateTDSTCS
            'Add Row to Word Table
            TableContStateTDSTCS = doc.Sections(0).Tables(16)
            intColNoStateTDSTCS = intRowNoStateTDSTCS + 3
            If (intRowNoStateTDSTCS < sprStateTDSTCS_Sheet1.NonEmptyRowCount - 1) Then TableContStateTDSTCS.AddRow(True, True)
            TableContStateTDSTCS(intColNoStateTDSTCS, 0).AddParagraph.AppendText(sprStateTDSTCS_Sheet1.Cells(intRowNoStateTDSTCS, 0).Text).ApplyCharacterFormat(CharFormat)
            TableContStateTDSTCS(intColNoStateTDSTCS, 1).AddParagraph.AppendText(sprStateTDSTCS_Sheet1.Cells(intRowNoStateTDSTCS, 1).Text).ApplyCharacterFormat(CharFormat)
            TableContStateTDSTCS(intColNoStateTDSTCS, 2).AddParagraph.AppendText(sprStateTDSTCS_Sheet1.Cells(intRowNoStateTDSTCS, 2).Text).ApplyCharacterFormat(CharFormat)
            TableContStateTDSTCS(intColNoStateTDSTCS, 3).AddParagraph.AppendText(sprStateTDSTCS_Sheet1.Cells(intRowNoStateTDSTCS, 3).Text).ApplyCharacterFormat(CharFormat)
            TableContStateTDSTCS(intColNoStateTDSTCS, 4).AddParagraph.AppendText(sprStateTDSTCS_Sheet1.Cells(intRowNoStateTDSTCS, 4).Text).ApplyCharacterFormat(CharFormat)
            intColNoStateTDSTCS = intColNoStateTDSTCS + 1
        Next
        '---------------------form Details of State wise TDS deposited in respect of asses  end

        '---------------------form Schedule TDS on Interest  Sheet no 24 start
        Dim intRowNoSchInterestTDSTCS As Short
        Dim TableContSchInterestTDSTCS As Syncfusion.DocIO.DLS.IWTable
        Dim intColNoSchInterestTDSTCS As Short

        ' Row count for sprSchInterestTDSTCS_Sheet1, written into table 17 with an offset of 3.
        ' Only grid columns 0 to 3 are copied, one to one.
        Dim ARowCountSchInterestTDSTCS As Short = sprSchInterestTDSTCS_Sheet1.NonEmptyRowCount - 1
        intRowNoSchInterestTDSTCS = 0

        For intRowNoSchInterestTDSTCS = 0 To ARowCountSchInterestTDSTCS
            'Add Row to Word Table
            TableContSchInterestTDSTCS = doc.Sections(0).Tables(17)
            intColNoSchInterestTDSTCS = intRowNoSchInterestTDSTCS + 3
            If (intRowNoSchInterestTDSTCS < sprSchInterestTDSTCS_Sheet1.NonEmptyRowCount - 1) Then TableContSchInterestTDSTCS.AddRow(True, True)
            TableContSchInterestTDSTCS(intColNoSchInterestTDSTCS, 0).AddParagraph.AppendText(sprSchInterestTDSTCS_Sheet1.Cells(intRowNoSchInterestTDSTCS, 0).Text).ApplyCharacterFormat(CharFormat)
            TableContSchInterestTDSTCS(intColNoSchInterestTDSTCS, 1).AddParagraph.AppendText(sprSchInterestTDSTCS_Sheet1.Cells(intRowNoSchInterestTDSTCS, 1).Text).ApplyCharacterFormat(CharFormat)
            TableContSchInterestTDSTCS(intColNoSchInterestTDSTCS, 2).AddParagraph.AppendText(sprSchInterestTDSTCS_Sheet1.Cells(intRowNoSchInterestTDSTCS, 2).Text).ApplyCharacterFormat(CharFormat)
            TableContSchInterestTDSTCS(intColNoSchInterestTDSTCS, 3).AddParagraph.AppendText(sprSchInterestTDSTCS_Sheet1.Cells(intRowNoSchInterestTDSTCS, 3).Text).ApplyCharacterFormat(CharFormat)
            intColNoSchInterestTDSTCS = intColNoSchInterestTDSTCS + 1
        Next
        '---------------------form Schedule TDS on Interest  Sheet no 24 end

        If System.IO.File.Exists(flName) Then
            ' The previous output for this PAN and strFY is removed before saving, so the file
            ' opened below comes from the current form. If the delete or the save fails, for
            ' example while the file is open elsewhere, the error is skipped and any file already
            ' on disk is what gets opened.
            System.IO.File.Delete(flName)
        End If
        ' The filled in-memory document is written to the output path, then closed so the document
        ' object is released before the file is opened.
        doc.Save(flName)
        doc.Close()
        ' Process.Start receives the saved file's path, not a program, so the document is opened
        ' for viewing. A failure here is skipped like every other error in this method.
        System.Diagnostics.Process.Start(flName)
        ' Because errors are skipped, this line runs after any failure above and resets the cursor
        ' to the default. It is not reached when the PAN check leaves early.
        Me.Cursor = Cursors.Default
    End Sub

End Class
