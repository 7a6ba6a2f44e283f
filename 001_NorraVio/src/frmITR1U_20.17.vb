' Fills a Word template for the return with values from this form's text boxes, combo boxes and
' spreadsheet grids, then saves the result and opens it. PopulateITRSync loads the template with
' Syncfusion DocIO and writes single values through a BookmarksNavigator that jumps to named
' bookmarks. Grid rows go into template tables picked by their index in the first section. A
' choice shown as a checkbox is written by inserting a tick at one of several bookmarks, chosen
' from a combo's index or exact text. Rows from the four TDS/TCS grids are first merged into a
' preview grid, and that grid is then copied into its table. The output depends on the template's
' bookmark names and table order matching what the code expects.
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop

Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when a PAN has been entered; otherwise it shows a message and does nothing else.
    ''' The steps follow the template from top to bottom. Each bookmark insert stands on its own,
    ''' while each table loop depends on the row count its table has at that moment. Under On Error
    ''' Resume Next, a statement that throws is skipped and the next one runs. That covers a missing
    ''' bookmark or a table index the template lacks.
    ''' </summary>
    Public Sub PopulateITRSync()
        ' Write position in sprPreviewTDS_Sheet1 shared by the four merge loops. It starts at 0
        ' and is never reset between them, so each source grid's rows follow directly after the
        ' previous grid's rows.
        Dim CntRow As Int16
        Me.Cursor = Cursors.WaitCursor
        ' From here on a runtime error moves execution to the next statement instead of leaving
        ' the method. Later fields are still written and the file is still saved even when an
        ' earlier step fails.
        On Error Resume Next
        ' The PAN is required because it begins the output file name built at the end of the
        ' method.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
        Else
            Dim Path = Application.StartupPath & "\Report\ITR1-20"
            Dim Doc As Syncfusion.DocIO.DLS.WordDocument
            Dim Newdoc As Syncfusion.DocIO.DLS.WordDocument
            ' Loads the template at Report\ITR1-20 under the startup folder as a .docx. Doc and
            ' Newdoc refer to this same object, and every edit below is made to it in memory until
            ' Save.
            Newdoc = New Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath & "\Report\ITR1-20", Syncfusion.DocIO.FormatType.Docx)
            Doc = Newdoc
            ' The navigator keeps a current position. Each MoveToBookmark sets that position and
            ' the following InsertText writes there, so every insert needs its own move first or
            ' it lands at the previous bookmark.
            Dim bkmkNav As New Syncfusion.DocIO.DLS.BookmarksNavigator(Doc)
            Dim ChFontNoBold As New Syncfusion.DocIO.DLS.WCharacterFormat(Doc)
            Dim ChFontBold As New Syncfusion.DocIO.DLS.WCharacterFormat(Doc)
            ' Every value written below uses ChFontNoBold, which is set here to bold, size 9,
            ' Times New Roman.
            ChFontNoBold.Bold = True
            ChFontNoBold.FontSize = 9
            ChFontNoBold.FontName = "Times New Roman"

            ' Joins the first, middle and last names with single spaces and skips an empty middle
            ' or last part. For example, first "A", empty middle and last "C" gives "A C".
            Dim strFullName As String
            strFullName = txtFirstName.Text
            If txtMiddleName.Text <> "" Then
                strFullName = strFullName & " " & txtMiddleName.Text
            End If
            If txtLastName.Text <> "" Then
                strFullName = strFullName & " " & txtLastName.Text
            End If
            bkmkNav.MoveToBookmark("FooterName")
            ' ApplyCharacterFormat acts on the text range that InsertText returns, so only the
            ' inserted text takes the 9-point format. The footer text is the full name, one space,
            ' then strAY.
            bkmkNav.InsertText(strFullName & " " & strAY).ApplyCharacterFormat(ChFontNoBold)

            'Personal Information
            bkmkNav.MoveToBookmark("PIName")
            bkmkNav.InsertText(strFullName).ApplyCharacterFormat(ChFontNoBold)

            bkmkNav.MoveToBookmark("PIPAN")
            bkmkNav.InsertText(txtPAN.Text).ApplyCharacterFormat(ChFontNoBold)
            ' The four address lines, city, date of birth, state and PIN are copied exactly as
            ' typed, with no trimming or validation.
            bkmkNav.MoveToBookmark("PIFlat")
            bkmkNav.InsertText(txtAddress1.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("PIPremises")
            bkmkNav.InsertText(txtAddress2.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("PIRoad")
            bkmkNav.InsertText(txtAddress3.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("PIArea")
            bkmkNav.InsertText(txtAddress4.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("PICity")
            bkmkNav.InsertText(txtCity.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("PIDOB")
            bkmkNav.InsertText(mskDOB.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("PIState")
            bkmkNav.InsertText(cboState.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("PIPIN")
            bkmkNav.InsertText(txtPIN.Text).ApplyCharacterFormat(ChFontNoBold)
            ' Exactly one of six bookmarks is ticked, chosen by the employer category's position
            ' in the list, 0 to 5. With no selection the index is -1, so no tick is written.
            If cboEmployerCategory.SelectedIndex = 0 Then
                bkmkNav.MoveToBookmark("PIGovt")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            ElseIf cboEmployerCategory.SelectedIndex = 1 Then
                bkmkNav.MoveToBookmark("PISGovt")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            ElseIf cboEmployerCategory.SelectedIndex = 2 Then
                bkmkNav.MoveToBookmark("PIPSU")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            ElseIf cboEmployerCategory.SelectedIndex = 3 Then
                bkmkNav.MoveToBookmark("PIPensioners ")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            ElseIf cboEmployerCategory.SelectedIndex = 4 Then
                bkmkNav.MoveToBookmark("PIOther")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            ElseIf cboEmployerCategory.SelectedIndex = 5 Then
                bkmkNav.MoveToBookmark("PINA")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            End If

            bkmkNav.MoveToBookmark("PIEmail")
            bkmkNav.InsertText(txtEmail.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("PIMobNo")
            bkmkNav.InsertText(txtMobileNo1.Text).ApplyCharacterFormat(ChFontNoBold)
            ' The return code is matched on the combo's full display text, so each Case string
            ' must equal the list item exactly; any other text ticks no box. Codes 11 to 18 and
            ' code 20 go, in list order, to returncode1 to returncode9.
            Select Case cboReturnCode.Text
                Case "11-On or Before due date u/s 139(1)"
                    bkmkNav.MoveToBookmark("returncode1")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                Case "12-Belated u/s 139(4)"
                    bkmkNav.MoveToBookmark("returncode2")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                Case "13-In Response to Notice u/s 142(1)"
                    bkmkNav.MoveToBookmark("returncode3")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                Case "14-In Response to Notice u/s 148"
                    bkmkNav.MoveToBookmark("returncode4")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                Case "15-Response to Notice u/s 153A"
                    bkmkNav.MoveToBookmark("returncode5")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                Case "16-Response to Notice u/s 153C"
                    bkmkNav.MoveToBookmark("returncode6")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                Case "17-Revised u/s 139(5)"
                    bkmkNav.MoveToBookmark("returncode7")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                Case "18-Defective u/s 139(9)"
                    bkmkNav.MoveToBookmark("returncode8")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                Case "20-u/s 119(2)(b)"
                    bkmkNav.MoveToBookmark("returncode9")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            End Select
            ' Each Yes/No question ticks one bookmark of a pair. An answer other than exactly
            ' "Yes" or "No" ticks neither of them.
            If cboSevenProvo.Text = "Yes" Then
                bkmkNav.MoveToBookmark("incomeunder139Yes")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            ElseIf cboSevenProvo.Text = "No" Then
                bkmkNav.MoveToBookmark("incomeunder139No")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            End If
            'Deposits exceeding 1 crore in a current account
            If cboDiposited1Crore.Text = "Yes" Then
                ' Only a "Yes" answer also writes the amount, so any figure left in
                ' txtDiposited1Crore is not written when the answer is "No". The travel and
                ' electricity questions below follow the same rule.
                bkmkNav.MoveToBookmark("exceeding1croreYes")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                bkmkNav.MoveToBookmark("amount1")
                bkmkNav.InsertText(txtDiposited1Crore.Text).ApplyCharacterFormat(ChFontNoBold)
            ElseIf cboDiposited1Crore.Text = "No" Then
                bkmkNav.MoveToBookmark("exceeding1croreNo")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            End If
            'Expenditure for foreign travel exceeding 2 lakhs
            If cboTravelExpenses.Text = "Yes" Then
                ' Same pair-and-amount pattern for foreign travel; amount2 is filled only on
                ' "Yes".
                bkmkNav.MoveToBookmark("exceeding2lakhsYes")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                bkmkNav.MoveToBookmark("amount2")
                bkmkNav.InsertText(txtTravelExpenses.Text).ApplyCharacterFormat(ChFontNoBold)
            ElseIf cboTravelExpenses.Text = "No" Then
                bkmkNav.MoveToBookmark("exceeding2lakhsNo")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            End If
            'Electricity expenses in excess of 1 lakh
            If cboElectric.Text = "Yes" Then
                ' Same pattern for electricity; amount3 is filled only on "Yes".
                bkmkNav.MoveToBookmark("exceeding1lakhsYes")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                bkmkNav.MoveToBookmark("amount3")
                bkmkNav.InsertText(txtElectric.Text).ApplyCharacterFormat(ChFontNoBold)
            ElseIf cboElectric.Text = "No" Then
                bkmkNav.MoveToBookmark("exceeding1lakhsNo")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            End If
            ' The acknowledgement number, original filing date, notice date and notice number are
            ' written whatever the return code is. A box left empty inserts empty text at its
            ' bookmark.
            bkmkNav.MoveToBookmark("PIReceiptNo")
            bkmkNav.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("DateOfFilingOriReturn")
            bkmkNav.InsertText(txtRetDate.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("DateOfResponce")
            bkmkNav.InsertText(mskNoticeDate.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("NoticeNumber")
            bkmkNav.InsertText(txtNoticeNumber.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("PIAadhaar")
            bkmkNav.InsertText(txtAadharNo.Text).ApplyCharacterFormat(ChFontNoBold)
            'Part B-TI
            'Salary received
            bkmkNav.MoveToBookmark("GrossSal")
            ' Gross salary is computed here instead of being read from a box. Val reads each box's
            ' leading number, so "500000" + "0" + "20000" gives 520000. A box holding "1,200" adds
            ' only 1, because Val stops at the comma. The Double result is converted to text for
            ' InsertText.
            bkmkNav.InsertText(Val(txtSal.Text) + Val(txtSalLieu.Text) + Val(txtSalPer.Text)).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sal17_1")
            ' The parts are written in a different order from the sum: Sal17_2 gets txtSalPer and
            ' Sal17_3 gets txtSalLieu.
            bkmkNav.InsertText(txtSal.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sal17_2")
            bkmkNav.InsertText(txtSalPer.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sal17_3")
            bkmkNav.InsertText(txtSalLieu.Text).ApplyCharacterFormat(ChFontNoBold)


            bkmkNav.MoveToBookmark("SalAllow")
            bkmkNav.InsertText(txtSalAllow.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("SalNet")
            bkmkNav.InsertText(txtSalNet.Text).ApplyCharacterFormat(ChFontNoBold)

            ' Copies each non-empty row of the allowance grid into table index 3. Row 0 of that
            ' table is its header, so grid row i goes to table row i + 1. Example with 3 grid rows
            ' and a template table of header plus one blank row: i=0 adds a row (3 rows) and
            ' writes row 1; i=1 adds a row (4 rows) and writes row 2; i=2 writes row 3 without
            ' adding.
            j = 0
            For i = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
                j = i + 1
                ' The table is looked up again on every pass, but it is the same table each time;
                ' adding rows does not change the section's table count.
                Dim wTable1 As Syncfusion.DocIO.DLS.IWTable = Doc.Sections(0).Tables(3)
                ' The template must hold one blank data row, and a row is added before each grid
                ' row except the last. That way the table ends exactly at the last grid row. With
                ' an empty grid the loop does not run and the blank row stays.
                If i < sprSalAllowance_Sheet1.NonEmptyRowCount - 1 Then
                    ' The two True arguments ask DocIO to copy the previous row's format and
                    ' populate the new row's cells, so the cell lookups below find a cell body to
                    ' cast.
                    wTable1.AddRow(True, True)
                End If
                ' Column 0 gets a 1-based serial number, and columns 1 to 3 get grid columns 0 to
                ' 2. AddParagraph appends a new paragraph to the cell body, and the text goes into
                ' that paragraph.
                CType(wTable1(j, 0), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable1(j, 1), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprSalAllowance_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable1(j, 2), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprSalAllowance_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable1(j, 3), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprSalAllowance_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(ChFontNoBold)
            Next

            bkmkNav.MoveToBookmark("SalDed16")
            ' Total of the three section 16 deductions, summed with Val exactly as gross salary
            ' is. The three parts are then written to their own bookmarks.
            bkmkNav.InsertText(Val(txtSal16iaDed.Text) + Val(txtSal16iiDed.Text) + Val(txtSal16iiiDed.Text)).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("SalStdDed")
            bkmkNav.InsertText(txtSal16iaDed.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("SalEW")
            bkmkNav.InsertText(txtSal16iiDed.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("SalPT")
            bkmkNav.InsertText(txtSal16iiiDed.Text).ApplyCharacterFormat(ChFontNoBold)


            'Net Salary 
            bkmkNav.MoveToBookmark("PartB1")
            bkmkNav.InsertText(txtSalIncome.Text).ApplyCharacterFormat(ChFontNoBold)
            ' The house property type ticks one of three bookmarks by list position 0 to 2. With
            ' no selection nothing is ticked.
            If cboHPType.SelectedIndex = 0 Then
                bkmkNav.MoveToBookmark("chkLetOut")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            ElseIf cboHPType.SelectedIndex = 1 Then
                bkmkNav.MoveToBookmark("chkSelfOccupied")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            ElseIf cboHPType.SelectedIndex = 2 Then
                bkmkNav.MoveToBookmark("chkDeemedLetOut")
                bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            End If

            bkmkNav.MoveToBookmark("HPGross")
            bkmkNav.InsertText(txtHPRent.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("HPLocal")
            bkmkNav.InsertText(txtHPMuncipal.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("HPAnnual")
            bkmkNav.InsertText(txtHPAnnu.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("HP30")
            bkmkNav.InsertText(txtHP30.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("HPInterest")
            bkmkNav.InsertText(txtHpInterest.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("HPArrears")
            bkmkNav.InsertText(txtHPUnrealiseRent.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("PartB2")
            bkmkNav.InsertText(txtHouseIncome.Text).ApplyCharacterFormat(ChFontNoBold)

            ' Other-sources rows go into table index 5, using the same one-header-row offset and
            ' add-row rule as the allowance table.
            j = 0
            For i = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
                j = i + 1
                Dim wTable1 As Syncfusion.DocIO.DLS.IWTable = Doc.Sections(0).Tables(5)
                If i < sprOS_Sheet1.NonEmptyRowCount - 1 Then
                    wTable1.AddRow(True, True)
                End If
                CType(wTable1(j, 0), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable1(j, 1), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprOS_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable1(j, 2), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprOS_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable1(j, 3), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprOS_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(ChFontNoBold)
            Next


            'Income from other sources
            bkmkNav.MoveToBookmark("PartB3")
            bkmkNav.InsertText(txtOtherIncome.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Ded57iia")
            bkmkNav.InsertText(txtDed57iia.Text).ApplyCharacterFormat(ChFontNoBold)

            'Gross Total Income
            bkmkNav.MoveToBookmark("PartB4")
            bkmkNav.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(ChFontNoBold)

            ' Tax payment rows go into table index 11, whose data starts at row 3, so grid row i
            ' lands in table row i + 3. Table column 0 holds the serial number and columns 1 to 4
            ' take grid columns 1 to 4; grid column 0 is not copied.
            j = 0
            For i = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1
                j = i + 3
                Dim wTable2 As Syncfusion.DocIO.DLS.IWTable = Doc.Sections(0).Tables(11)

                If i < sprTxPayment_Sheet1.NonEmptyRowCount - 1 Then
                    wTable2.AddRow(True, True)
                End If
                CType(wTable2(j, 0), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable2(j, 1), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprTxPayment_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable2(j, 2), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprTxPayment_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable2(j, 3), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprTxPayment_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable2(j, 4), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprTxPayment_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(ChFontNoBold)
            Next

            ' The preview grid is emptied, then sized to the total non-empty row count of the four
            ' source grids, so the merge below writes into rows that already exist. With 2, 1, 0
            ' and 3 rows, the preview gets 6 rows: 16AB at 0-1, 16A at 2 and TCS at 3-5.
            sprPreviewTDS_Sheet1.RowCount = 0
            sprPreviewTDS_Sheet1.RowCount = sprTDS16AB_Sheet1.NonEmptyRowCount + sprTDS16A_Sheet1.NonEmptyRowCount + sprTDS26QC_Sheet1.NonEmptyRowCount + sprTCS_Sheet1.NonEmptyRowCount

            ' The 16AB sheet fills fewer columns. Its columns 0 to 2 go to preview columns 0 to 2
            ' and its column 3 goes to preview column 4, so preview columns 3 and 5 stay empty for
            ' these rows.
            For i = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                sprPreviewTDS_Sheet1.Cells(CntRow, 0).Text = sprTDS16AB_Sheet1.Cells(i, 0).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 1).Text = sprTDS16AB_Sheet1.Cells(i, 1).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 2).Text = sprTDS16AB_Sheet1.Cells(i, 2).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 4).Text = sprTDS16AB_Sheet1.Cells(i, 3).Text
                CntRow += 1
            Next

            ' Rows from the 16A sheet copy columns 0 to 5 straight across.
            For i = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
                sprPreviewTDS_Sheet1.Cells(CntRow, 0).Text = sprTDS16A_Sheet1.Cells(i, 0).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 1).Text = sprTDS16A_Sheet1.Cells(i, 1).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 2).Text = sprTDS16A_Sheet1.Cells(i, 2).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 3).Text = sprTDS16A_Sheet1.Cells(i, 3).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 4).Text = sprTDS16A_Sheet1.Cells(i, 4).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 5).Text = sprTDS16A_Sheet1.Cells(i, 5).Text
                CntRow += 1
            Next

            ' For the 26QC sheet, source column 1 is skipped and source columns 2 to 6 move down
            ' one place into preview columns 1 to 5.
            For i = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                sprPreviewTDS_Sheet1.Cells(CntRow, 0).Text = sprTDS26QC_Sheet1.Cells(i, 0).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 1).Text = sprTDS26QC_Sheet1.Cells(i, 2).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 2).Text = sprTDS26QC_Sheet1.Cells(i, 3).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 3).Text = sprTDS26QC_Sheet1.Cells(i, 4).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 4).Text = sprTDS26QC_Sheet1.Cells(i, 5).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 5).Text = sprTDS26QC_Sheet1.Cells(i, 6).Text
                CntRow += 1
            Next

            ' TCS rows come last and copy columns 0 to 5 straight across.
            For i = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                sprPreviewTDS_Sheet1.Cells(CntRow, 0).Text = sprTCS_Sheet1.Cells(i, 0).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 1).Text = sprTCS_Sheet1.Cells(i, 1).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 2).Text = sprTCS_Sheet1.Cells(i, 2).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 3).Text = sprTCS_Sheet1.Cells(i, 3).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 4).Text = sprTCS_Sheet1.Cells(i, 4).Text
                sprPreviewTDS_Sheet1.Cells(CntRow, 5).Text = sprTCS_Sheet1.Cells(i, 5).Text
                CntRow += 1
            Next

            j = 0
            ' The merged rows go into table index 12, with data starting at row 3. After the
            ' serial number, preview columns 0 to 6 fill table columns 1 to 7. The merge above
            ' must run first in the same call, because this loop reads sprPreviewTDS_Sheet1 and
            ' not the source grids.
            For i = 0 To sprPreviewTDS_Sheet1.NonEmptyRowCount - 1
                j = i + 3
                Dim wTable2 As Syncfusion.DocIO.DLS.IWTable = Doc.Sections(0).Tables(12)

                If i < sprPreviewTDS_Sheet1.NonEmptyRowCount - 1 Then
                    wTable2.AddRow(True, True)
                End If
                CType(wTable2(j, 0), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable2(j, 1), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprPreviewTDS_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable2(j, 2), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprPreviewTDS_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable2(j, 3), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprPreviewTDS_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable2(j, 4), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprPreviewTDS_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable2(j, 5), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprPreviewTDS_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable2(j, 6), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprPreviewTDS_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable2(j, 7), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprPreviewTDS_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(ChFontNoBold)
            Next


            'Tax on Total Income
            bkmkNav.MoveToBookmark("TaxOnTotalIncome")
            ' Tax computation figures are copied as the form already shows them; nothing is
            ' recomputed here.
            bkmkNav.InsertText(txtTaxPayableIncome.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Rebate87A")
            bkmkNav.InsertText(txt87A.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("TaxAfterRebate")
            bkmkNav.InsertText(txtTaxPayableAfterRebate.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("CessD3")
            bkmkNav.InsertText(txtEducationCess.Text).ApplyCharacterFormat(ChFontNoBold)

            bkmkNav.MoveToBookmark("TotTaxAndCess")
            bkmkNav.InsertText(txtTaxPlusSCEduCess.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Relief")
            bkmkNav.InsertText(txtRelief89.Text).ApplyCharacterFormat(ChFontNoBold)

            'Interest and fees 
            bkmkNav.MoveToBookmark("Int234A")
            ' The interest and fee figures follow the same copy-as-shown rule.
            bkmkNav.InsertText(txtInterest234A.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Int234B")
            bkmkNav.InsertText(txtInterest234B.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Int234C")
            bkmkNav.InsertText(txtInterest234C.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Fee234F")
            bkmkNav.InsertText(txtInterest234F.Text).ApplyCharacterFormat(ChFontNoBold)

            'Tax + Interest 
            bkmkNav.MoveToBookmark("TotTaxIntrest")
            bkmkNav.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("TotTaxPaid")
            bkmkNav.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(ChFontNoBold)
            'Total amount of tax payable

            bkmkNav.MoveToBookmark("AmountPayable")
            ' Both the payable amount and the refund are written, and the form's boxes decide
            ' which of the two holds a value.
            bkmkNav.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Refund")
            bkmkNav.InsertText(txtRefund.Text).ApplyCharacterFormat(ChFontNoBold)


            ' Exempt income rows go into table index 9 with two header rows, so row i lands in
            ' table row i + 2. This table is filled after tables 11 and 12. Adding rows never
            ' changes the number of tables, so filling tables out of index order does not shift
            ' any index used elsewhere.
            j = 0
            For i = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                j = i + 2
                Dim wTable9 As Syncfusion.DocIO.DLS.IWTable = Doc.Sections(0).Tables(9)
                If i < sprExemptIncome_Sheet1.NonEmptyRowCount - 1 Then
                    wTable9.AddRow(True, True)
                End If
                CType(wTable9(j, 0), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable9(j, 1), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprExemptIncome_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable9(j, 2), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprExemptIncome_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable9(j, 3), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprExemptIncome_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(ChFontNoBold)

            Next


            ' Schedule BA rows go into table index 10, starting at row 2 and column 1, so table
            ' column 0 is left as in the template. With a count of zero the loop would not run in
            ' any case. Here i is a local Int16.
            If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                For i As Int16 = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
                    j = i + 2
                    Dim wTable10 As Syncfusion.DocIO.DLS.IWTable = Doc.Sections(0).Tables(10)
                    If i < sprSchBA_Sheet1.NonEmptyRowCount - 1 Then
                        wTable10.AddRow(True, True)
                    End If
                    CType(wTable10(j, 1), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(ChFontNoBold)
                    CType(wTable10(j, 2), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprSchBA_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(ChFontNoBold)
                    CType(wTable10(j, 3), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprSchBA_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(ChFontNoBold)
                    CType(wTable10(j, 4), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprSchBA_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(ChFontNoBold)
                    ' A tick goes in column 5 only when grid column 3 reads exactly "Yes"; any
                    ' other text leaves that cell as the template had it.
                    If sprSchBA_Sheet1.Cells(i, 3).Text = "Yes" Then
                        CType(wTable10(j, 5), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText("√").ApplyCharacterFormat(ChFontNoBold)
                    End If
                Next
            End If
            ' The senior-citizen status for self and family, and below it for parents, ticks one
            ' of three bookmarks matched on exact combo text. Any other text ticks none.
            Select Case cboSeniorCitizenFlag.Text
                Case "Yes"
                    bkmkNav.MoveToBookmark("Sch80D1Y")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                Case "No"
                    bkmkNav.MoveToBookmark("Sch80D1N")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                Case "Not claiming for Self/ Family"
                    bkmkNav.MoveToBookmark("Sch80D1NotClaim")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            End Select

            Select Case cboParentsSeniorCitizenFlag.Text
                Case "Yes"
                    bkmkNav.MoveToBookmark("Sch80D2Y")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                Case "No"
                    bkmkNav.MoveToBookmark("Sch80D2N")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
                Case "Not claiming for Parents"
                    bkmkNav.MoveToBookmark("Sch80D2NotClaim")
                    bkmkNav.InsertText("√").ApplyCharacterFormat(ChFontNoBold)
            End Select
            ' The 80D amounts are copied item by item: self and family (1a, 1b and their
            ' sub-items), then parents (2a, 2b), then the eligible deduction at Sch80D3.
            bkmkNav.MoveToBookmark("Sch80D1a")
            bkmkNav.InsertText(txtSelfAndFamily.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D1ai")
            bkmkNav.InsertText(txtHealthInsPremSlfFam.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D1aii")
            bkmkNav.InsertText(txtPrevHlthChckUpSlfFam.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D1b")
            bkmkNav.InsertText(txtSelfAndFamilySeniorCitizen.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D1bi")
            bkmkNav.InsertText(txtHlthInsPremSlfFamSrCtzn.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D1bii")
            bkmkNav.InsertText(txtPrevHlthChckUpSlfFamSrCtzn.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D1biii")
            bkmkNav.InsertText(txtMedicalExpSlfFamSrCtzn.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D2a")
            bkmkNav.InsertText(txtParents.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D2ai")
            bkmkNav.InsertText(txtHlthInsPremParents.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D2aii")
            bkmkNav.InsertText(txtPrevHlthChckUpParents.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D2b")
            bkmkNav.InsertText(txtParentsSeniorCitizen.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D2bi")
            bkmkNav.InsertText(txtHlthInsPremParentsSrCtzn.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D2bii")
            bkmkNav.InsertText(txtPrevHlthChckUpParentsSrCtzn.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D2biii")
            bkmkNav.InsertText(txtMedicalExpParentsSrCtzn.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80D3")
            bkmkNav.InsertText(txtEligibleAmountOfDedn.Text).ApplyCharacterFormat(ChFontNoBold)



            ' Donation rows for the first 80G category go into table index 17, data from row 3 and
            ' column 1. Column 2 joins grid columns 0 to 4 with two spaces: cells
            ' "A","B","C","D","E" give "A  B  C  D  E". An empty cell leaves four spaces between
            ' its neighbours. Grid columns 5 to 9 fill table columns 3 to 7.
            j = 0
            For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1

                j = i + 3
                Dim wTable17 As Syncfusion.DocIO.DLS.IWTable = Doc.Sections(0).Tables(17)
                If i < spr80GA_Sheet1.NonEmptyRowCount - 1 Then
                    wTable17.AddRow(True, True)
                End If
                CType(wTable17(j, 1), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable17(j, 2), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GA_Sheet1.Cells(i, 0).Text & "  " & spr80GA_Sheet1.Cells(i, 1).Text & "  " & spr80GA_Sheet1.Cells(i, 2).Text & "  " & spr80GA_Sheet1.Cells(i, 3).Text & "  " & spr80GA_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable17(j, 3), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GA_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable17(j, 4), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GA_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable17(j, 5), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GA_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable17(j, 6), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GA_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable17(j, 7), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GA_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(ChFontNoBold)
            Next
            ' Category totals come from the form's boxes; they are not summed from the grid rows
            ' written above.
            bkmkNav.MoveToBookmark("Sch80GATotal1")
            bkmkNav.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GATotal2")
            bkmkNav.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GATotal3")
            bkmkNav.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GATotal4")
            bkmkNav.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(ChFontNoBold)


            ' Same layout and row rule as table 17, for the second category in table index 19,
            ' with totals at the Sch80GB bookmarks.
            j = 0
            For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                j = i + 3
                Dim wTable19 As Syncfusion.DocIO.DLS.IWTable = Doc.Sections(0).Tables(19)
                If i < spr80GB_Sheet1.NonEmptyRowCount - 1 Then
                    wTable19.AddRow(True, True)
                End If
                CType(wTable19(j, 1), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable19(j, 2), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GB_Sheet1.Cells(i, 0).Text & "  " & spr80GB_Sheet1.Cells(i, 1).Text & "  " & spr80GB_Sheet1.Cells(i, 2).Text & "  " & spr80GB_Sheet1.Cells(i, 3).Text & "  " & spr80GB_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable19(j, 3), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GB_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable19(j, 4), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GB_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable19(j, 5), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GB_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable19(j, 6), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GB_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable19(j, 7), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GB_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(ChFontNoBold)
            Next
            bkmkNav.MoveToBookmark("Sch80GBTotal1")
            bkmkNav.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GBTotal2")
            bkmkNav.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GBTotal3")
            bkmkNav.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GBTotal4")
            bkmkNav.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(ChFontNoBold)

            ' Same layout again for the third category in table index 21, with totals at the
            ' Sch80GC bookmarks.
            j = 0
            For i = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                j = i + 3
                Dim wTable21 As Syncfusion.DocIO.DLS.IWTable = Doc.Sections(0).Tables(21)
                If i < spr80GC_Sheet1.NonEmptyRowCount - 1 Then
                    wTable21.AddRow(True, True)
                End If
                CType(wTable21(j, 1), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable21(j, 2), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GC_Sheet1.Cells(i, 0).Text & "  " & spr80GC_Sheet1.Cells(i, 1).Text & "  " & spr80GC_Sheet1.Cells(i, 2).Text & "  " & spr80GC_Sheet1.Cells(i, 3).Text & "  " & spr80GC_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable21(j, 3), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GC_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable21(j, 4), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GC_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable21(j, 5), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GC_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable21(j, 6), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GC_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable21(j, 7), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GC_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(ChFontNoBold)
            Next
            bkmkNav.MoveToBookmark("Sch80GCTotal1")
            bkmkNav.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GCTotal2")
            bkmkNav.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GCTotal3")
            bkmkNav.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GCTotal4")
            bkmkNav.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(ChFontNoBold)

            ' Same layout for the fourth category in table index 23, with totals at the Sch80GD
            ' bookmarks.
            j = 0
            For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                j = i + 3
                Dim wTable23 As Syncfusion.DocIO.DLS.IWTable = Doc.Sections(0).Tables(23)
                If i < spr80GD_Sheet1.NonEmptyRowCount - 1 Then
                    wTable23.AddRow(True, True)
                End If
                CType(wTable23(j, 1), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable23(j, 2), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GD_Sheet1.Cells(i, 0).Text & "  " & spr80GD_Sheet1.Cells(i, 1).Text & "  " & spr80GD_Sheet1.Cells(i, 2).Text & "  " & spr80GD_Sheet1.Cells(i, 3).Text & "  " & spr80GD_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable23(j, 3), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GD_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable23(j, 4), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GD_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable23(j, 5), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GD_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable23(j, 6), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GD_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable23(j, 7), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GD_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(ChFontNoBold)
            Next
            bkmkNav.MoveToBookmark("Sch80GDTotal1")
            bkmkNav.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GDTotal2")
            bkmkNav.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GDTotal3")
            bkmkNav.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GDTotal4")
            bkmkNav.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(ChFontNoBold)

            ' Overall 80G totals for the four categories, also read from the form and not summed
            ' here.
            bkmkNav.MoveToBookmark("Sch80GETotal1")
            bkmkNav.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GETotal2")
            bkmkNav.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GETotal3")
            bkmkNav.InsertText(txtTotalDonat80G.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GETotal4")
            bkmkNav.InsertText(txtTotEligibleDonat80G.Text).ApplyCharacterFormat(ChFontNoBold)

            ' 80GGA rows go to table index 27, data from row 3. Column 2 holds grid column 0 alone
            ' and column 3 joins grid columns 1 to 5 with two spaces. Grid columns 6 to 10 then
            ' fill table columns 4 to 8, one table column more than the 80G tables use.
            j = 0
            For i = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
                j = i + 3
                Dim wTable27 As Syncfusion.DocIO.DLS.IWTable = Doc.Sections(0).Tables(27)
                If i < spr80GGA_Sheet1.NonEmptyRowCount - 1 Then
                    wTable27.AddRow(True, True)
                End If
                CType(wTable27(j, 1), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable27(j, 2), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GGA_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable27(j, 3), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GGA_Sheet1.Cells(i, 1).Text & "  " & spr80GGA_Sheet1.Cells(i, 2).Text & "  " & spr80GGA_Sheet1.Cells(i, 3).Text & "  " & spr80GGA_Sheet1.Cells(i, 4).Text & "  " & spr80GGA_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable27(j, 4), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GGA_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable27(j, 5), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GGA_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable27(j, 6), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GGA_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable27(j, 7), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GGA_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable27(j, 8), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(spr80GGA_Sheet1.Cells(i, 10).Text).ApplyCharacterFormat(ChFontNoBold)
            Next


            bkmkNav.MoveToBookmark("Sch80GGADIC")
            bkmkNav.InsertText(txt80GGACash.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GGADIOM")
            bkmkNav.InsertText(txt80GGAOthMode.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GGATotDontn")
            bkmkNav.InsertText(txt80GGADonation.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Sch80GGATotal2")
            bkmkNav.InsertText(txt80GGAEligibleDon.Text).ApplyCharacterFormat(ChFontNoBold)

            ' Schedule DI rows go to table index 14 with one header row and fill columns 0 to 3,
            ' like the allowance table.
            j = 0
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                j = i + 1
                Dim wTable14 As Syncfusion.DocIO.DLS.IWTable = Doc.Sections(0).Tables(14)
                If i < sprSchDI_Sheet1.NonEmptyRowCount - 1 Then
                    wTable14.AddRow(True, True)
                End If
                CType(wTable14(j, 0), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable14(j, 1), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprSchDI_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable14(j, 2), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprSchDI_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(ChFontNoBold)
                CType(wTable14(j, 3), Syncfusion.DocIO.DLS.WTextBody).AddParagraph.AppendText(sprSchDI_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(ChFontNoBold)
            Next

            ' Verification details come from their own boxes. The PAN here is txtVerificationPAN,
            ' which is separate from the txtPAN used in the file name.
            bkmkNav.MoveToBookmark("VerFullName")
            bkmkNav.InsertText(txtFullName.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("VerFatherName")
            bkmkNav.InsertText(txtFatherName.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("PAN")
            bkmkNav.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("PITown")
            bkmkNav.InsertText(txtFormPlace.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("VerDate")
            bkmkNav.InsertText(mskFormDate.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("Capacity")
            bkmkNav.InsertText(cboCapacity.Text).ApplyCharacterFormat(ChFontNoBold)

            ' The name, amount and ID number for TRP are copied as typed.
            bkmkNav.MoveToBookmark("TRPName")
            bkmkNav.InsertText(txtNameOfTRP.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("TRPAmount")
            bkmkNav.InsertText(txtTRPAmount.Text).ApplyCharacterFormat(ChFontNoBold)
            bkmkNav.MoveToBookmark("TRPNo")
            bkmkNav.InsertText(txtTRPIDNo.Text).ApplyCharacterFormat(ChFontNoBold)
            ' Each deduction row's section code in grid column 0 picks a PartC bookmark; for
            ' example "80CCDEmployer" maps to PartC80CCD2. Rows with a blank code are skipped.
            ' Only the twenty listed codes have a bookmark name here.
            For i As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                    Dim strBookMark As String = ""
                    Select Case sprDeduction_Sheet1.Cells(i, 0).Text
                        Case "80C"
                            strBookMark = "PartC80C"
                        Case "80CCC"
                            strBookMark = "PartC80CCC"
                        Case "80CCDEmployeeOrSE"
                            strBookMark = "PartC80CCD1"
                        Case "80CCDEmployer"
                            strBookMark = "PartC80CCD2"
                        Case "80CCD1B"
                            strBookMark = "PartC80CCD1B"
                        Case "80CCG"
                            strBookMark = "PartC80CCG"
                        Case "80DD"
                            strBookMark = "PartC80DD"
                        Case "80DDB"
                            strBookMark = "PartC80DDB"
                        Case "80E"
                            strBookMark = "PartC80E"
                        Case "80EE"
                            strBookMark = "PartC80EE"
                        Case "80G"
                            strBookMark = "PartC80G"
                        Case "80GG"
                            strBookMark = "PartC80GG"
                        Case "80GGA"
                            strBookMark = "PartC80GGA"
                        Case "80GGC"
                            strBookMark = "PartC80GGC"
                        Case "80TTA"
                            strBookMark = "PartC80TTA"
                        Case "80TTB"
                            strBookMark = "PartC80TTB"
                        Case "80U"
                            strBookMark = "PartC80U"
                        Case "80EEA"
                            strBookMark = "PartC80EEA"
                        Case "80EEB"
                            strBookMark = "PartC80EEB"
                        Case "80D"
                            strBookMark = "PartC80D"
                    End Select
                    bkmkNav.MoveToBookmark(strBookMark)
                    ' The amount is read from grid column 2's Value through Val, so non-numeric
                    ' content writes 0 and "1,200" writes 1. The number is converted to text for
                    ' InsertText.
                    bkmkNav.InsertText(Val(sprDeduction_Sheet1.Cells(i, 2).Value)).ApplyCharacterFormat(ChFontNoBold)
                End If

            Next

            ' Part C totals are taken from the form, not summed from the deduction rows above.
            bkmkNav.MoveToBookmark("PartCTotalDeduction")
            bkmkNav.InsertText(txtTotalDeduction.Text).ApplyCharacterFormat(ChFontNoBold)

            bkmkNav.MoveToBookmark("PartCTotalIncome")
            bkmkNav.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(ChFontNoBold)

            ' Saves into the ITRWord folder under the startup path as <PAN>ITR2 AY <strAY>.docx,
            ' with no separator between the PAN and "ITR2". The folder is not created here. If
            ' Save fails, On Error Resume Next still lets the following steps run.
            Doc.Save(Application.StartupPath & "\ITRWord\" & txtPAN.Text & "ITR2 AY " & strAY.ToString & ".docx")

            ' Opens the saved file in the program Windows associates with .docx. The path is
            ' rebuilt from the same parts as at Save, so any change to the file name must be made
            ' in both places.
            System.Diagnostics.Process.Start(Application.StartupPath & "\ITRWord\" & txtPAN.Text & "ITR2 AY " & strAY.ToString & ".docx")

            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
