' Fills a Word template with a manufacturing account, a trading account and a profit and loss
' account taken from the form's spreadsheet grids, then saves the result and opens it. The click
' handler opens the template, writes the assessee name and strFY at named bookmarks, and then
' scans each grid row by row. It copies a row only when its amount in column 6 is non-zero or its
' index is in a fixed list of always-kept rows for that grid. Each copied row becomes a new row in
' one of the template's first three tables, in grid order. intPANStatusType picks which grid feeds
' the third table, and the output is named after the assessee's PAN.
Imports Syncfusion.DocIO.DLS

Partial Public Class frmPL_2019
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Runs the whole export in one pass. dtAssessee must hold at least one row, and the template's
   ''' first section must hold at least three tables, because Rows(0) and Tables(0) to Tables(2) are
   ''' read directly by index.
   ''' </summary>
   Private Sub ExportToWordIfAmountGreaterThanZeroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToWordIfAmountGreaterThanZeroToolStripMenuItem.Click
      ' The default cursor comes back only after the file has been saved and launched at the end
      ' of this handler.
      Me.Cursor = Cursors.WaitCursor
      Dim path As Object
      Dim dataPath As Object
      Dim document As WordDocument
      path = Application.StartupPath & "\Report\PL"
      ' The output name is the PAN value followed by "PL.docx", so repeated exports for the same
      ' assessee target the same path under ITRWord.
      dataPath = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "PL.docx"
      ' The template is the file named PL under Report, read as Docx whatever its extension. All
      ' edits below go to this in-memory document, and the template file itself is not written.
      document = New WordDocument(Application.StartupPath & "\Report\PL", Syncfusion.DocIO.FormatType.Docx)
      Dim word As WordDocument = document
      Dim bkmNavigator As New BookmarksNavigator(word)
      ' One shared format, bold 8 point Arial, is applied to every piece of text this handler
      ' inserts, both at bookmarks and in table cells.
      Dim chf As New WCharacterFormat(word)
      chf.Bold = True
      chf.FontSize = 8
      chf.FontName = "Arial"
      ''''''''''''''''''''Name bookmark''''''''''''''''''
      bkmNavigator.MoveToBookmark("Name")
      ' Text goes in at the bookmark's position and is then given the shared format. Only the
      ' first row of dtAssessee is ever read.
      bkmNavigator.InsertText(dtAssessee.Rows(0).Item("AssesseeName").ToString).ApplyCharacterFormat(chf)
      '''''''''''''''''''Name bookmark end'''''''''''''''
      ''''''''''''''''''FY bookmark''''''''''''''''''
      bkmNavigator.MoveToBookmark("FY")
      bkmNavigator.InsertText(strFY).ApplyCharacterFormat(chf)
      '''''''''''''''''''FY bookmark end'''''''''''''
      'Title bokmark
      bkmNavigator.MoveToBookmark("Title")
      ' Each title joins a fixed heading with strFY. Title2 and Title3 below follow the same
      ' pattern for the other two accounts.
      bkmNavigator.InsertText("MANUFACTURING ACCOUNT FOR THE FINANCIAL YEAR " & strFY.ToString).ApplyCharacterFormat(chf)
      'Title bokmark end
      bkmNavigator.MoveToBookmark("SchManufacturing")
      bkmNavigator.InsertText("Manufacturing Account").ApplyCharacterFormat(chf)
      Dim table As IWTable
      Dim i As Integer
      Dim iRowCount As Integer = 0
      ' iRowCount counts the grid rows copied so far and also serves as the table row index. Row 0
      ' of each template table is never written, so the first copied grid row lands in table row
      ' 1.
      table = word.Sections(0).Tables(0)
      ' NonEmptyRowCount bounds the scan, so an always-kept index at or beyond it is never reached
      ' and gets no table row.
      For i = 0 To sprManu_Ac_Ind_Sheet1.NonEmptyRowCount - 1
         ' A row is kept when Val reads a non-zero number from column 6, or when its index is 0,
         ' 20 or 24. Val gives 0 for text that does not start with a number. Example: in a 30-row
         ' grid with non-zero amounts only on rows 5 and 12, grid rows 0, 5, 12, 20 and 24 become
         ' table rows 1 to 5.
         If Val(sprManu_Ac_Ind_Sheet1.Cells(i, 6).Value) <> 0 Or i = "0" Or i = "20" Or i = "24" Then
            iRowCount += 1
            If iRowCount > 0 Then
               ' Appends one table row for each kept grid row, copying the last row's format and
               ' creating its cells, so table(iRowCount, n) below exists when it is written.
               table.AddRow(True, True)
            End If
            ' Always-kept rows get a serial number and a description built from grid columns 1 to
            ' 4. Other kept rows leave column 0 empty and add grid column 0 to the start of the
            ' description.
            If i = "0" Or i = "20" Or i = "24" Then
               Dim txtBody As WTextBody = CType(table(iRowCount, 0), WTextBody)
               ' The serial number is the 1-based grid index, so grid row 20 shows 21, whatever
               ' its position in the Word table.
               txtBody.AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(chf)
               Dim txtBody1 As WTextBody = CType(table(iRowCount, 1), WTextBody)
               ' The four cells are joined with single spaces, so an empty cell still leaves its
               ' separating spaces in the text.
               txtBody1.AddParagraph.AppendText(sprManu_Ac_Ind_Sheet1.Cells(i, 1).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 2).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 3).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chf)
               Dim txtBody2 As WTextBody = CType(table(iRowCount, 2), WTextBody)
               ' The amount is the cell's displayed Text, not the Value tested above, so the
               ' grid's number formatting carries into the document.
               txtBody2.AddParagraph.AppendText(sprManu_Ac_Ind_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chf)
            Else
               Dim txtBody1 As WTextBody = CType(table(iRowCount, 1), WTextBody)
               ' The description here starts with grid column 0 and runs to column 4, and table
               ' column 0 gets no serial number.
               txtBody1.AddParagraph.AppendText(sprManu_Ac_Ind_Sheet1.Cells(i, 0).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 1).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 2).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 3).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chf)
               Dim txtBody2 As WTextBody = CType(table(iRowCount, 2), WTextBody)
               txtBody2.AddParagraph.AppendText(sprManu_Ac_Ind_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chf)
            End If
         End If
      Next

      'Title bokmark
      bkmNavigator.MoveToBookmark("Title2")
      bkmNavigator.InsertText("TRADING ACCOUNT FOR THE FINANCIAL YEAR " & strFY.ToString).ApplyCharacterFormat(chf)
      'Title bokmark end
      bkmNavigator.MoveToBookmark("SchTrading")
      bkmNavigator.InsertText("Trading Account").ApplyCharacterFormat(chf)
      ' The count is reset so the trading table also starts at row 1, however many manufacturing
      ' rows were written.
      iRowCount = 0
      ' The second template table takes the trading grid. Its always-kept indexes are 0, 18 to 22,
      ' 27 and 40 to 42, and the per-row handling matches the manufacturing table.
      table = word.Sections(0).Tables(1)
      For i = 0 To spr_Trading_Ind_Sheet1.NonEmptyRowCount - 1
         If Val(spr_Trading_Ind_Sheet1.Cells(i, 6).Value) <> 0 Or i = "0" Or i = "18" Or i = "19" Or i = "20" Or i = "21" Or i = "22" Or i = "27" Or i = "40" Or i = "41" Or i = "42" Then
            iRowCount += 1
            If iRowCount > 0 Then
               table.AddRow(True, True)
            End If
            If i = "0" Or i = "18" Or i = "19" Or i = "20" Or i = "21" Or i = "22" Or i = "27" Or i = "40" Or i = "41" Or i = "42" Then
               Dim txtBody As WTextBody = CType(table(iRowCount, 0), WTextBody)
               txtBody.AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(chf)
               Dim txtBody1 As WTextBody = CType(table(iRowCount, 1), WTextBody)
               txtBody1.AddParagraph.AppendText(spr_Trading_Ind_Sheet1.Cells(i, 1).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 2).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 3).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chf)
               Dim txtBody2 As WTextBody = CType(table(iRowCount, 2), WTextBody)
               txtBody2.AddParagraph.AppendText(spr_Trading_Ind_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chf)
            Else
               Dim txtBody1 As WTextBody = CType(table(iRowCount, 1), WTextBody)
               txtBody1.AddParagraph.AppendText(spr_Trading_Ind_Sheet1.Cells(i, 0).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 1).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 2).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 3).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chf)
               Dim txtBody2 As WTextBody = CType(table(iRowCount, 2), WTextBody)
               txtBody2.AddParagraph.AppendText(spr_Trading_Ind_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chf)
            End If
         End If
      Next
      'Title bokmark
      bkmNavigator.MoveToBookmark("Title3")
      bkmNavigator.InsertText("PROFIT AND LOSS ACCOUNT FOR THE FINANCIAL YEAR " & strFY.ToString).ApplyCharacterFormat(chf)
      'Title bokmark end
      bkmNavigator.MoveToBookmark("SchPL")
      bkmNavigator.InsertText("Profit and Loss Account").ApplyCharacterFormat(chf)
      ' Chooses the grid for the third table. A value of 0 uses sprPLAccountInd, 1 uses sprPLComp,
      ' and any other value uses sprPLFirm. All three branches write to Tables(2) with the same
      ' row handling but different always-kept indexes.
      If intPANStatusType = 0 Then
         iRowCount = 0
         table = word.Sections(0).Tables(2)
         For i = 0 To sprPLAccountInd_Sheet1.NonEmptyRowCount - 1
            ' This index list must match the list in the inner If below. An index present only
            ' here would get a row with no serial number and a description built from columns 0 to
            ' 4.
            If Val(sprPLAccountInd_Sheet1.Cells(i, 6).Value) <> 0 Or i = "0" Or i = "1" Or i = "14" Or i = "15" Or i = "16" Or i = "17" Or i = "18" Or i = "19" Or i = "20" Or i = "21" Or i = "35" Or i = "41" Or i = "42" Or i = "43" Or i = "44" Or i = "45" Or i = "46" Or i = "47" Or i = "51" Or i = "55" Or i = "59" Or i = "60" Or i = "61" Or i = "62" Or i = "63" Or i = "64" Or i = "65" Or i = "66" Or i = "67" Or i = "68" Or i = "69" Or i = "70" Or i = "81" Or i = "82" Or i = "83" Or i = "87" Or i = "88" Or i = "89" Or i = "90" Or i = "94" Or i = "95" Or i = "96" Or i = "97" Or i = "98" Or i = "99" Or i = "100" Or i = "101" Or i = "102" Or i = "103" Or i = "111" Or i = "114" Or i = "115" Or i = "130" Then
               iRowCount += 1
               If iRowCount > 0 Then
                  table.AddRow(True, True)
               End If
               If i = "0" Or i = "1" Or i = "14" Or i = "15" Or i = "16" Or i = "17" Or i = "18" Or i = "19" Or i = "20" Or i = "21" Or i = "35" Or i = "41" Or i = "42" Or i = "43" Or i = "44" Or i = "45" Or i = "46" Or i = "47" Or i = "51" Or i = "55" Or i = "59" Or i = "60" Or i = "61" Or i = "62" Or i = "63" Or i = "64" Or i = "65" Or i = "66" Or i = "67" Or i = "68" Or i = "69" Or i = "70" Or i = "81" Or i = "82" Or i = "83" Or i = "87" Or i = "88" Or i = "89" Or i = "90" Or i = "94" Or i = "95" Or i = "96" Or i = "97" Or i = "98" Or i = "99" Or i = "100" Or i = "101" Or i = "102" Or i = "103" Or i = "111" Or i = "114" Or i = "115" Or i = "130" Then
                  Dim txtBody As WTextBody = CType(table(iRowCount, 0), WTextBody)
                  txtBody.AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(chf)
                  Dim txtBody1 As WTextBody = CType(table(iRowCount, 1), WTextBody)
                  txtBody1.AddParagraph.AppendText(sprPLAccountInd_Sheet1.Cells(i, 1).Text & " " & sprPLAccountInd_Sheet1.Cells(i, 2).Text & " " & sprPLAccountInd_Sheet1.Cells(i, 3).Text & " " & sprPLAccountInd_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chf)
                  Dim txtBody2 As WTextBody = CType(table(iRowCount, 2), WTextBody)
                  txtBody2.AddParagraph.AppendText(sprPLAccountInd_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chf)
               Else
                  Dim txtBody1 As WTextBody = CType(table(iRowCount, 1), WTextBody)
                  txtBody1.AddParagraph.AppendText(sprPLAccountInd_Sheet1.Cells(i, 0).Text & " " & sprPLAccountInd_Sheet1.Cells(i, 1).Text & " " & sprPLAccountInd_Sheet1.Cells(i, 2).Text & " " & sprPLAccountInd_Sheet1.Cells(i, 3).Text & " " & sprPLAccountInd_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chf)
                  Dim txtBody2 As WTextBody = CType(table(iRowCount, 2), WTextBody)
                  txtBody2.AddParagraph.AppendText(sprPLAccountInd_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chf)
               End If
            End If
         Next
      ElseIf intPANStatusType = 1 Then
         iRowCount = 0
         table = word.Sections(0).Tables(2)
         For i = 0 To sprPLComp_Sheet1.NonEmptyRowCount - 1
            ' Same keep rule over sprPLComp, with its own index list. That list must likewise stay
            ' identical to the inner If's list.
            If Val(sprPLComp_Sheet1.Cells(i, 6).Value) <> 0 Or i = "0" Or i = "1" Or i = "14" Or i = "15" Or i = "16" Or i = "17" Or i = "18" Or i = "19" Or i = "20" Or i = "21" Or i = "35" Or i = "41" Or i = "42" Or i = "43" Or i = "44" Or i = "45" Or i = "46" Or i = "47" Or i = "51" Or i = "55" Or i = "59" Or i = "60" Or i = "61" Or i = "62" Or i = "63" Or i = "64" Or i = "65" Or i = "66" Or i = "67" Or i = "68" Or i = "69" Or i = "70" Or i = "81 " Or i = "82" Or i = "83" Or i = "87" Or i = "88" Or i = "89" Or i = "90" Or i = "94" Or i = "95" Or i = "96" Or i = "97" Or i = "98" Or i = "99" Or i = "100" Or i = "101" Or i = "108" Or i = "109" Then
               iRowCount += 1
               If iRowCount > 0 Then
                  table.AddRow(True, True)
               End If
               If i = "0" Or i = "1" Or i = "14" Or i = "15" Or i = "16" Or i = "17" Or i = "18" Or i = "19" Or i = "20" Or i = "21" Or i = "35" Or i = "41" Or i = "42" Or i = "43" Or i = "44" Or i = "45" Or i = "46" Or i = "47" Or i = "51" Or i = "55" Or i = "59" Or i = "60" Or i = "61" Or i = "62" Or i = "63" Or i = "64" Or i = "65" Or i = "66" Or i = "67" Or i = "68" Or i = "69" Or i = "70" Or i = "81 " Or i = "82" Or i = "83" Or i = "87" Or i = "88" Or i = "89" Or i = "90" Or i = "94" Or i = "95" Or i = "96" Or i = "97" Or i = "98" Or i = "99" Or i = "100" Or i = "101" Or i = "108" Or i = "109" Then
                  Dim txtBody As WTextBody = CType(table(iRowCount, 0), WTextBody)
                  txtBody.AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(chf)
                  Dim txtBody1 As WTextBody = CType(table(iRowCount, 1), WTextBody)
                  txtBody1.AddParagraph.AppendText(sprPLComp_Sheet1.Cells(i, 1).Text & " " & sprPLComp_Sheet1.Cells(i, 2).Text & " " & sprPLComp_Sheet1.Cells(i, 3).Text & " " & sprPLComp_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chf)
                  Dim txtBody2 As WTextBody = CType(table(iRowCount, 2), WTextBody)
                  txtBody2.AddParagraph.AppendText(sprPLComp_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chf)
               Else
                  Dim txtBody1 As WTextBody = CType(table(iRowCount, 1), WTextBody)
                  txtBody1.AddParagraph.AppendText(sprPLComp_Sheet1.Cells(i, 0).Text & " " & sprPLComp_Sheet1.Cells(i, 1).Text & " " & sprPLComp_Sheet1.Cells(i, 2).Text & " " & sprPLComp_Sheet1.Cells(i, 3).Text & " " & sprPLComp_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chf)
                  Dim txtBody2 As WTextBody = CType(table(iRowCount, 2), WTextBody)
                  txtBody2.AddParagraph.AppendText(sprPLComp_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chf)
               End If
            End If
         Next
      Else
         iRowCount = 0
         table = word.Sections(0).Tables(2)
         For i = 0 To sprPLFirm_Sheet1.NonEmptyRowCount - 1
            ' Same keep rule over sprPLFirm. Its own index list reaches 135 and must also stay
            ' identical to the inner If's list.
            If Val(sprPLFirm_Sheet1.Cells(i, 6).Value) <> 0 Or i = "0" Or i = "1" Or i = "14" Or i = "15" Or i = "16" Or i = "17" Or i = "18" Or i = "19" Or i = "20" Or i = "21" Or i = "35" Or i = "41" Or i = "42" Or i = "43" Or i = "44" Or i = "45" Or i = "46" Or i = "47" Or i = "51" Or i = "55" Or i = "59" Or i = "60" Or i = "61" Or i = "62" Or i = "63" Or i = "64" Or i = "65" Or i = "66" Or i = "67" Or i = "68" Or i = "69" Or i = "70" Or i = "81" Or i = "82" Or i = "83" Or i = "84" Or i = "88" Or i = "89" Or i = "90" Or i = "91" Or i = "99" Or i = "100" Or i = "101" Or i = "102" Or i = "103" Or i = "104" Or i = "105" Or i = "106" Or i = "107" Or i = "108" Or i = "116" Or i = "119" Or i = "120" Or i = "135" Then
               iRowCount += 1
               If iRowCount > 0 Then
                  table.AddRow(True, True)
               End If
               If i = "0" Or i = "1" Or i = "14" Or i = "15" Or i = "16" Or i = "17" Or i = "18" Or i = "19" Or i = "20" Or i = "21" Or i = "35" Or i = "41" Or i = "42" Or i = "43" Or i = "44" Or i = "45" Or i = "46" Or i = "47" Or i = "51" Or i = "55" Or i = "59" Or i = "60" Or i = "61" Or i = "62" Or i = "63" Or i = "64" Or i = "65" Or i = "66" Or i = "67" Or i = "68" Or i = "69" Or i = "70" Or i = "81" Or i = "82" Or i = "83" Or i = "84" Or i = "88" Or i = "89" Or i = "90" Or i = "91" Or i = "99" Or i = "100" Or i = "101" Or i = "102" Or i = "103" Or i = "104" Or i = "105" Or i = "106" Or i = "107" Or i = "108" Or i = "116" Or i = "119" Or i = "120" Or i = "135" Then
                  Dim txtBody As WTextBody = CType(table(iRowCount, 0), WTextBody)
                  txtBody.AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(chf)
                  Dim txtBody1 As WTextBody = CType(table(iRowCount, 1), WTextBody)
                  txtBody1.AddParagraph.AppendText(sprPLFirm_Sheet1.Cells(i, 1).Text & " " & sprPLFirm_Sheet1.Cells(i, 2).Text & " " & sprPLFirm_Sheet1.Cells(i, 3).Text & " " & sprPLFirm_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chf)
                  Dim txtBody2 As WTextBody = CType(table(iRowCount, 2), WTextBody)
                  txtBody2.AddParagraph.AppendText(sprPLFirm_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chf)
               Else
                  Dim txtBody1 As WTextBody = CType(table(iRowCount, 1), WTextBody)
                  txtBody1.AddParagraph.AppendText(sprPLFirm_Sheet1.Cells(i, 0).Text & " " & sprPLFirm_Sheet1.Cells(i, 1).Text & " " & sprPLFirm_Sheet1.Cells(i, 2).Text & " " & sprPLFirm_Sheet1.Cells(i, 3).Text & " " & sprPLFirm_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chf)
                  Dim txtBody2 As WTextBody = CType(table(iRowCount, 2), WTextBody)
                  txtBody2.AddParagraph.AppendText(sprPLFirm_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chf)
               End If
            End If
         Next
      End If
      ' Writes the filled document to the ITRWord path built at the start. Nothing before this
      ' call touches disk except reading the template.
      document.Save(dataPath)
      ' Opens the saved file with whatever program the system associates with .docx files.
      Process.Start(dataPath)
      Me.Cursor = Cursors.Default
   End Sub
End Class
