' Fills a Form 10E Word template with values from this form's text boxes, combo boxes and
' spreadsheet sheets, then saves the result and opens it. Single values go in through named
' bookmarks. Rows from the spreadsheet sheets are written into tables that the code finds by their
' position in the first section. The chkAnnexure list controls the five annexure blocks: an
' unchecked item has its bookmarks and table filled, and a checked item has leading rows removed
' from its group of template tables. The finished file is written under the ITRWord folder, named
' from the PAN and the assessment year, and then opened.
Imports System.IO
Imports System.Data.OleDb
Imports WAProAPI
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports System.Windows.Forms
Partial Public Class frmForm10E
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the Form 10E document in one pass. It checks the PAN, opens the template and fills
    ''' the header bookmarks. Then, for each of the five annexure items, it either fills that
    ''' annexure or strips its template rows. Last, it saves, closes and opens the file.
    ''' </summary>
    Private Sub Preview10E()
        ' Under On Error Resume Next, any statement that fails is skipped and the method goes on
        ' to the next one. So a missing bookmark, a table index out of range or a failed save does
        ' not stop the run and reports nothing.
        On Error Resume Next
        ' The PAN is required because it forms part of the output file name. This check runs
        ' before the wait cursor is set, so an early exit leaves the cursor unchanged.
        If txtPAN.Text = "" Then
            ShowMessage("Enter PAN of the Assessee.")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim path As Object
        path = Application.StartupPath & "\Report\Form10E"
        ' The template is read from the Report folder as Docx, though the path has no file
        ' extension. All later edits change only this copy in memory until it is saved.
        Dim wordDocument1 As WordDocument = New WordDocument(Application.StartupPath & "\Report\Form10E", FormatType.Docx)
        Dim document As IWordDocument = wordDocument1
        ' Each field is written in two steps: MoveToBookmark positions the navigator, then
        ' InsertText places the text at that bookmark. Every pair must stay in that order, or the
        ' text lands at the previously selected bookmark.
        Dim bNav As BookmarksNavigator = New BookmarksNavigator(document)
        Dim normalChar As WCharacterFormat = New WCharacterFormat(document)
        Dim cSF As WCharacterFormat = New WCharacterFormat(document)
        ' This bold, 11-point Times New Roman format is applied only to text appended into table
        ' cells. Bookmark insertions do not use it.
        normalChar.Bold = True
        normalChar.FontSize = 11
        normalChar.FontName = "Times New Roman"
        bNav.MoveToBookmark("Name")
        bNav.InsertText(Trim(txtName.Text))
        Dim Address As String
        Address = ""
        ' The address starts with the flat text, and each later part is added with a ", "
        ' separator only when it is non-empty. For example, flat "12", road "MG Road", pin
        ' "400001" and all other parts empty give "12, MG Road, 400001".
        Address = txtFlat.Text
        If txtPeremises.Text <> "" Then
            Address = Address & ", " & txtPeremises.Text
        End If
        If txtRoad.Text <> "" Then
            Address = Address & ", " & txtRoad.Text
        End If
        If txtArea.Text <> "" Then
            Address = Address & ", " & txtArea.Text
        End If
        If txtTown.Text <> "" Then
            Address = Address & ", " & txtTown.Text
        End If
        If cboState.Text <> "" Then
            Address = Address & ", " & cboState.Text
        End If
        If txtPin.Text <> "" Then
            Address = Address & ", " & txtPin.Text
        End If
        bNav.MoveToBookmark("Address")
        bNav.InsertText(Trim(Address))
        bNav.MoveToBookmark("PAN")
        bNav.InsertText(Trim(txtPAN.Text))
        bNav.MoveToBookmark("ResidentialStatus")
        bNav.InsertText(Trim(cboResStatus.Text))
        bNav.MoveToBookmark("txtSalArrears")
        bNav.InsertText(Trim(txtSalArrears.Text))
        bNav.MoveToBookmark("txtSalGratuity")
        bNav.InsertText(Trim(txtSalGratuity.Text))
        bNav.MoveToBookmark("txtSalTermination")
        bNav.InsertText(Trim(txtSalTermination.Text))
        bNav.MoveToBookmark("txtSalPension")
        bNav.InsertText(Trim(txtSalPension.Text))
        bNav.MoveToBookmark("AY")
        bNav.InsertText(Trim(txtAY.Text))
        bNav.MoveToBookmark("VerificationName")
        bNav.InsertText(Trim(txtVerificationName.Text))
        bNav.MoveToBookmark("Place")
        bNav.InsertText(Trim(txtPlace.Text))
        bNav.MoveToBookmark("Date")
        bNav.InsertText(Trim(mskDate.Text))
        If Not chkAnnexure.GetItemChecked(0) = True Then
            bNav.MoveToBookmark("TotalIncAnxI")
            ' Val turns each cell of column 1 into a number, and an empty or non-numeric cell
            ' becomes 0, so that bookmark receives "0". Rows 0 to 7 of the sheet map one-to-one
            ' onto the eight bookmarks in this order.
            bNav.InsertText(Val(sprAnnexureI_Sheet1.Cells(0, 1).Value))
            bNav.MoveToBookmark("SalaryAnxI")
            bNav.InsertText(Val(sprAnnexureI_Sheet1.Cells(1, 1).Value))
            bNav.MoveToBookmark("TotalInc1AnxI")
            bNav.InsertText(Val(sprAnnexureI_Sheet1.Cells(2, 1).Value))
            bNav.MoveToBookmark("TaxAnx1")
            bNav.InsertText(Val(sprAnnexureI_Sheet1.Cells(3, 1).Value))
            bNav.MoveToBookmark("Tax1Anx1")
            bNav.InsertText(Val(sprAnnexureI_Sheet1.Cells(4, 1).Value))
            bNav.MoveToBookmark("TaxonSalaryAnxI")
            bNav.InsertText(Val(sprAnnexureI_Sheet1.Cells(5, 1).Value))
            bNav.MoveToBookmark("TaxcomputeAnxI")
            bNav.InsertText(Val(sprAnnexureI_Sheet1.Cells(6, 1).Value))
            bNav.MoveToBookmark("ReliefAnxI")
            bNav.InsertText(Val(sprAnnexureI_Sheet1.Cells(7, 1).Value))
            Dim c As WTable
            ' Sheet row i goes into table row i + 2, because the first two table rows sit above
            ' the data. A row is added for every sheet row except the last, so the table must
            ' already hold a row at index 2. For example, with 3 non-empty rows, two rows are
            ' appended and rows 2, 3 and 4 are filled. With 0 rows the loop body never runs.
            For i = 0 To sprTable_Sheet1.NonEmptyRowCount - 1
                j = i + 2
                ' Tables(3) is the fourth table of the first section, counted in document order.
                ' The same table is fetched again on each pass.
                c = wordDocument1.Sections(0).Tables(3)
                If i < sprTable_Sheet1.NonEmptyRowCount - 1 Then
                    c.AddRow(True, True)
                End If
                ' AddParagraph adds a new paragraph to the cell, so the sheet text follows
                ' whatever the template cell already holds. Seven columns, 0 to 6, are copied
                ' straight across.
                c(j, 0).AddParagraph.AppendText(sprTable_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(normalChar)
                c(j, 1).AddParagraph.AppendText(sprTable_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(normalChar)
                c(j, 2).AddParagraph.AppendText(sprTable_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(normalChar)
                c(j, 3).AddParagraph.AppendText(sprTable_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(normalChar)
                c(j, 4).AddParagraph.AppendText(sprTable_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(normalChar)
                c(j, 5).AddParagraph.AppendText(sprTable_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(normalChar)
                c(j, 6).AddParagraph.AppendText(sprTable_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(normalChar)
            Next
            ' The six totals are copied as raw text box contents, without Val. An empty box
            ' therefore leaves its bookmark blank rather than showing 0.
            bNav.MoveToBookmark("Total1")
            bNav.InsertText(txtTotal1.Text)
            bNav.MoveToBookmark("Total2")
            bNav.InsertText(txtTotal2.Text)
            bNav.MoveToBookmark("Total3")
            bNav.InsertText(txtTotal3.Text)
            bNav.MoveToBookmark("Total4")
            bNav.InsertText(txtTotal4.Text)
            bNav.MoveToBookmark("Total5")
            bNav.InsertText(txtTotal5.Text)
            bNav.MoveToBookmark("Total6")
            bNav.InsertText(txtTotal6.Text)
        End If
        ' The Annexure II block follows the same pattern as Annexure I: eight bookmarks from text
        ' boxes, then a table starting at row 2. Here the table is Tables(6), and its first column
        ' holds a running serial number instead of a sheet column.
        If Not chkAnnexure.GetItemChecked(1) = True Then
            bNav.MoveToBookmark("GratuityAnxII")
            bNav.InsertText(txtGratuityAnxII.Text)
            bNav.MoveToBookmark("TotalIncAnxII")
            bNav.InsertText(txtTotalIncAnxII.Text)
            bNav.MoveToBookmark("TaxAnxII")
            bNav.InsertText(txtTaxAnxII.Text)
            bNav.MoveToBookmark("AvgRateAnxII")
            bNav.InsertText(txtAvgRateAnxII.Text)
            bNav.MoveToBookmark("TaxPayableAnxII")
            bNav.InsertText(txtTaxPayableAnxII.Text)
            bNav.MoveToBookmark("Item10AnxII")
            bNav.InsertText(txtItem10AnxII.Text)
            bNav.MoveToBookmark("Item11AnxII")
            bNav.InsertText(txtItem11AnxII.Text)
            bNav.MoveToBookmark("ReliefAnxII")
            bNav.InsertText(txtReliefAnxII.Text)
            j = 0
            Dim c As WTable
            For i = 0 To sprAnnexureII_Sheet1.NonEmptyRowCount - 1
                j = i + 2
                c = wordDocument1.Sections(0).Tables(6)
                If i < sprAnnexureII_Sheet1.NonEmptyRowCount - 1 Then
                    c.AddRow(True, True)
                End If
                ' The serial number is i + 1, so the rows read "1", "2", "3" and so on. Sheet
                ' columns 0 to 4 shift one place right into table columns 1 to 5.
                c(j, 0).AddParagraph.AppendText(Val(i + 1).ToString).ApplyCharacterFormat(normalChar)
                c(j, 1).AddParagraph.AppendText(sprAnnexureII_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(normalChar)
                c(j, 2).AddParagraph.AppendText(sprAnnexureII_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(normalChar)
                c(j, 3).AddParagraph.AppendText(sprAnnexureII_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(normalChar)
                c(j, 4).AddParagraph.AppendText(sprAnnexureII_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(normalChar)
                c(j, 5).AddParagraph.AppendText(sprAnnexureII_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(normalChar)
            Next
        End If
        ' The Annexure IIA block has the same structure, using the IIA text boxes and sheet and
        ' filling Tables(9).
        If Not chkAnnexure.GetItemChecked(2) = True Then
            bNav.MoveToBookmark("GratuityAnxIIA")
            bNav.InsertText(txtGratuityAnxIIA.Text)
            bNav.MoveToBookmark("TotalIncAnxIIA")
            bNav.InsertText(txtTotalIncAnxIIA.Text)
            bNav.MoveToBookmark("TaxAnxIIA")
            bNav.InsertText(txtTaxAnxIIA.Text)
            bNav.MoveToBookmark("AvgRateAnxIIA")
            bNav.InsertText(txtAvgRateAnxIIA.Text)
            bNav.MoveToBookmark("TaxPayableAnxIIA")
            bNav.InsertText(txtTaxPayableAnxIIA.Text)
            bNav.MoveToBookmark("Item10AnxIIA")
            bNav.InsertText(txtItem10AnxIIA.Text)
            bNav.MoveToBookmark("Item11AnxIIA")
            bNav.InsertText(txtItem11AnxIIA.Text)
            bNav.MoveToBookmark("ReliefAnxIIA")
            bNav.InsertText(txtReliefAnxIIA.Text)
            j = 0
            Dim c As WTable
            For i = 0 To sprAnnexureIIA_Sheet1.NonEmptyRowCount - 1
                j = i + 2
                c = wordDocument1.Sections(0).Tables(9)
                If i < sprAnnexureIIA_Sheet1.NonEmptyRowCount - 1 Then
                    c.AddRow(True, True)
                End If
                c(j, 0).AddParagraph.AppendText(Val(i + 1).ToString).ApplyCharacterFormat(normalChar)
                c(j, 1).AddParagraph.AppendText(sprAnnexureIIA_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(normalChar)
                c(j, 2).AddParagraph.AppendText(sprAnnexureIIA_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(normalChar)
                c(j, 3).AddParagraph.AppendText(sprAnnexureIIA_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(normalChar)
                c(j, 4).AddParagraph.AppendText(sprAnnexureIIA_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(normalChar)
                c(j, 5).AddParagraph.AppendText(sprAnnexureIIA_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(normalChar)
            Next
        End If
        ' The Annexure III block has the same structure, using the III text boxes and sheet and
        ' filling Tables(12).
        If Not chkAnnexure.GetItemChecked(3) = True Then
            bNav.MoveToBookmark("CompensationAnxIII")
            bNav.InsertText(txtCompensationAnxIII.Text)
            bNav.MoveToBookmark("TotalIncAnxIII")
            bNav.InsertText(txtTotalIncAnxIII.Text)
            bNav.MoveToBookmark("TaxAnxIII")
            bNav.InsertText(txtTaxAnxIII.Text)
            bNav.MoveToBookmark("AvgRateAnxIII")
            bNav.InsertText(txtAvgRateAnxIII.Text)
            bNav.MoveToBookmark("TaxPayableAnxIII")
            bNav.InsertText(txtTaxPayableAnxIII.Text)
            bNav.MoveToBookmark("Item10AnxIII")
            bNav.InsertText(txtItem10AnxIII.Text)
            bNav.MoveToBookmark("Item11AnxIII")
            bNav.InsertText(txtItem11AnxIII.Text)
            bNav.MoveToBookmark("ReliefAnxIII")
            bNav.InsertText(txtReliefAnxIII.Text)
            j = 0
            Dim c As WTable
            For i = 0 To sprAnnexureIII_Sheet1.NonEmptyRowCount - 1
                j = i + 2
                c = wordDocument1.Sections(0).Tables(12)
                If i < sprAnnexureIII_Sheet1.NonEmptyRowCount - 1 Then
                    c.AddRow(True, True)
                End If
                c(j, 0).AddParagraph.AppendText(Val(i + 1).ToString).ApplyCharacterFormat(normalChar)
                c(j, 1).AddParagraph.AppendText(sprAnnexureIII_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(normalChar)
                c(j, 2).AddParagraph.AppendText(sprAnnexureIII_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(normalChar)
                c(j, 3).AddParagraph.AppendText(sprAnnexureIII_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(normalChar)
                c(j, 4).AddParagraph.AppendText(sprAnnexureIII_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(normalChar)
                c(j, 5).AddParagraph.AppendText(sprAnnexureIII_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(normalChar)
            Next
        End If
        ' The fifth annexure block fills its bookmarks from the IV text boxes. Its loop reads rows
        ' from sprAnnexureIII_Sheet1 into Tables(15).
        If Not chkAnnexure.GetItemChecked(4) = True Then
            bNav.MoveToBookmark("CommutationAnxIV")
            bNav.InsertText(txtPensionAnxIV.Text)
            bNav.MoveToBookmark("TotalIncAnxIV")
            bNav.InsertText(txtTotalIncAnxIV.Text)
            bNav.MoveToBookmark("TaxonAnxIV")
            bNav.InsertText(txtTaxAnxIV.Text)
            bNav.MoveToBookmark("AvgRateAnxIV")
            bNav.InsertText(txtAvgRateAnxIV.Text)
            bNav.MoveToBookmark("TaxPayableAnxIV")
            bNav.InsertText(txtTaxPayableAnxIV.Text)
            bNav.MoveToBookmark("Item10AnxIV")
            bNav.InsertText(txtItem10AnxIV.Text)
            bNav.MoveToBookmark("Item11AnxIV")
            bNav.InsertText(txtItem11AnxIV.Text)
            bNav.MoveToBookmark("ReliefAnxIV")
            bNav.InsertText(txtReliefAnxIV.Text)
            j = 0
            Dim c As WTable
            For i = 0 To sprAnnexureIII_Sheet1.NonEmptyRowCount - 1
                j = i + 2
                c = wordDocument1.Sections(0).Tables(15)
                If i < sprAnnexureIII_Sheet1.NonEmptyRowCount - 1 Then
                    c.AddRow(True, True)
                End If
                c(j, 0).AddParagraph.AppendText(Val(i + 1).ToString).ApplyCharacterFormat(normalChar)
                c(j, 1).AddParagraph.AppendText(sprAnnexureIII_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(normalChar)
                c(j, 2).AddParagraph.AppendText(sprAnnexureIII_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(normalChar)
                c(j, 3).AddParagraph.AppendText(sprAnnexureIII_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(normalChar)
                c(j, 4).AddParagraph.AppendText(sprAnnexureIII_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(normalChar)
                c(j, 5).AddParagraph.AppendText(sprAnnexureIII_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(normalChar)
            Next
        End If
        ' The removal phase runs only for checked items, while the fill phase above runs only for
        ' unchecked ones, so no table is both grown and trimmed. Because of this, the fixed
        ' removal counts always apply to the rows as they stand in the template.
        If chkAnnexure.GetItemChecked(0) = True Then
            Dim tObj As WTable
            tObj = wordDocument1.Sections(0).Tables(1)
            ' Each RemoveAt(0) deletes the current first row, and the rows below shift up. Ten
            ' calls therefore remove the first ten rows of Tables(1); the later calls remove 2, 4
            ' and 2 leading rows of Tables(2) to Tables(4).
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            ' Removing rows does not change how tables are counted, so the fixed indices used by
            ' the later blocks still point to the same template tables.
            tObj = wordDocument1.Sections(0).Tables(2)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj = wordDocument1.Sections(0).Tables(3)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj = wordDocument1.Sections(0).Tables(4)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
        End If
        ' A checked second item strips the first 7 rows of Tables(5) and the first 4 rows each of
        ' Tables(6) and Tables(7). Tables(6) is the one the Annexure II fill loop writes into.
        If chkAnnexure.GetItemChecked(1) = True Then
            Dim tObj As WTable
            tObj = wordDocument1.Sections(0).Tables(5)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj = wordDocument1.Sections(0).Tables(6)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj = wordDocument1.Sections(0).Tables(7)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)

        End If
        ' A checked third item strips the first 7 rows of Tables(8) and the first 4 rows each of
        ' Tables(9) and Tables(10).
        If chkAnnexure.GetItemChecked(2) = True Then
            Dim tObj As WTable
            tObj = wordDocument1.Sections(0).Tables(8)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj = wordDocument1.Sections(0).Tables(9)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj = wordDocument1.Sections(0).Tables(10)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)

        End If
        ' A checked fourth item strips the first 7 rows of Tables(11) and the first 4 rows each of
        ' Tables(12) and Tables(13).
        If chkAnnexure.GetItemChecked(3) = True Then
            Dim tObj As WTable
            tObj = wordDocument1.Sections(0).Tables(11)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj = wordDocument1.Sections(0).Tables(12)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj = wordDocument1.Sections(0).Tables(13)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
        End If

        ' A checked fifth item strips the first 7 rows of Tables(14) and the first 4 rows each of
        ' Tables(15) and Tables(16).
        If chkAnnexure.GetItemChecked(4) = True Then
            Dim tObj As WTable
            tObj = wordDocument1.Sections(0).Tables(14)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj = wordDocument1.Sections(0).Tables(15)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj = wordDocument1.Sections(0).Tables(16)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
            tObj.Rows.RemoveAt(0)
        End If

        ' The output path is StartupPath\ITRWord\ followed by the raw PAN text, then "Form10E ",
        ' then the first four characters of strAY, then ".docx". An existing file with the same
        ' name is replaced on save.
        wordDocument1.Save(Application.StartupPath & "\ITRWord\" & txtPAN.Text & "Form10E " & Strings.Left(strAY, 4).ToString & ".docx")
        ' The document is closed before the file is opened, so the saved copy is complete when the
        ' default application for .docx loads it.
        wordDocument1.Close()
        ' Process.Start is given the same path that was just saved. It opens the file with
        ' whatever application is registered for .docx files.
        System.Diagnostics.Process.Start(Application.StartupPath & "\ITRWord\" & txtPAN.Text & "Form10E " & Strings.Left(strAY, 4).ToString & ".docx")
        ' The cursor is reset here after the whole run. Because of On Error Resume Next, it is
        ' also reached after any failed step.
        Cursor = Cursors.Default
    End Sub

End Class
