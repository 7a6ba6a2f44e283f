' Fills a Word template with the figures of this ITR-1 form and shows it as a preview. The DocIO
' template under Report\ITR1-19 is opened, and a BookmarksNavigator writes each single value into
' its named bookmark. Each grid-based schedule is written into a table of the template's first
' section, picked by its position, and rows are added as the grid needs them. The four TDS/TCS
' grids are first merged into sprPreviewTDS so that one table can take them all. The document is
' then saved under ITRWord and opened with the program Windows links to .docx files.
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO

' Taken from 001_NorraVio/src/frmITR1_20.16.vb (PopulateITRSync, the preview of the ITR-1 of the next year),
' which this form's PicPreview calls as PopulateWordPartA: the seventh-proviso, Schedule 80D and Schedule DI
' parts, whose fields this form has not, are left out.
Partial Public Class frmITR1_19
    Inherits Form

    ''' <summary>
    ''' Reads only the form's controls and grids, so the on-screen values must already be computed
    ''' before the preview runs. The only outputs are the saved .docx file, the rows it leaves in
    ''' sprPreviewTDS, and the cursor.
    ''' </summary>
    Private Sub PopulateWordPartA()
        Dim pk As Short
        Dim pripath As Object

        ' The wait cursor is set before the PAN check, so both branches end by setting
        ' Cursors.Default again.
        Cursor = Cursors.WaitCursor
        ' From here on, a statement that throws is skipped and the next one runs. A bookmark or
        ' table missing from the template therefore leaves that part blank instead of stopping the
        ' preview, and no error reaches the user.
        On Error Resume Next
        ' The PAN is required because it starts the name of the saved file. Without it, nothing is
        ' loaded or written and only the message is shown.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Cursor = Cursors.Default
        Else
            pripath = Application.StartupPath & "\Report\ITR1-19"
            ' The template path has no extension, so the file is named exactly ITR1-19 in the
            ' Report folder beside the executable. FormatType.Docx tells DocIO how to read it.
            Dim doc As New WordDocument(Application.StartupPath & "\Report\ITR1-19", FormatType.Docx)

            ' The navigator holds one current position. Each MoveToBookmark sets it, and the
            ' InsertText after it writes there, so the two calls must stay in pairs and in this
            ' order.
            Dim bookmarksNavigator As New BookmarksNavigator(doc)
            ' This one format (bold, 9 pt, Times New Roman) is applied to every text inserted
            ' below, both bookmarks and table cells. Changing it changes the whole preview.
            Dim chrformat As New WCharacterFormat(doc)
            Dim chrformat1 As New WCharacterFormat(doc)
            chrformat.Bold = True
            chrformat.FontSize = 9
            chrformat.FontName = "Times New Roman"
            Dim FullName As String
            ' Empty middle or last names are skipped so no double spaces appear. For example,
            ' first "A", middle "" and last "B" give "A B".
            FullName = txtFirstName.Text
            If txtMiddleName.Text <> "" Then
                FullName = FullName & " " & txtMiddleName.Text
            End If
            If txtLastName.Text <> "" Then
                FullName = FullName & " " & txtLastName.Text
            End If
            '************************************Personal Information***************************
            bookmarksNavigator.MoveToBookmark("FooterName")
            ' The footer takes the full name, one space, then the assessment-year text box.
            bookmarksNavigator.InsertText(FullName & " " & txtAY.Text).ApplyCharacterFormat(chrformat)
            bookmarksNavigator.MoveToBookmark("PIName")
            bookmarksNavigator.InsertText(FullName).ApplyCharacterFormat(chrformat)
            bookmarksNavigator.MoveToBookmark("PIPAN")
            bookmarksNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(chrformat)
            bookmarksNavigator.MoveToBookmark("PIFlat")
            bookmarksNavigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(chrformat)
            bookmarksNavigator.MoveToBookmark("PIPremises")
            bookmarksNavigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(chrformat)
            bookmarksNavigator.MoveToBookmark("PIRoad")
            bookmarksNavigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(chrformat)
            bookmarksNavigator.MoveToBookmark("PIArea")
            bookmarksNavigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(chrformat)
            bookmarksNavigator.MoveToBookmark("PICity")
            bookmarksNavigator.InsertText(txtCity.Text).ApplyCharacterFormat(chrformat)
            bookmarksNavigator.MoveToBookmark("PIDOB")
            bookmarksNavigator.InsertText(mskDOB.Text).ApplyCharacterFormat(chrformat)
            bookmarksNavigator.MoveToBookmark("PIState")
            bookmarksNavigator.InsertText(cboState.Text).ApplyCharacterFormat(chrformat)
            bookmarksNavigator.MoveToBookmark("PIPIN")
            bookmarksNavigator.InsertText(txtPIN.Text).ApplyCharacterFormat(chrformat)
            ' Only one employer-category bookmark gets the tick, chosen by the combo's index from
            ' 0 to 5. With no selection (index -1) no box is ticked. The bookmark names must match
            ' the template exactly, including the trailing space in the pensioners name.
            If cboEmployerCategory.SelectedIndex = 0 Then
                bookmarksNavigator.MoveToBookmark("PIGovt")
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
            ElseIf cboEmployerCategory.SelectedIndex = 1 Then
                bookmarksNavigator.MoveToBookmark("PISGovt")
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
            ElseIf cboEmployerCategory.SelectedIndex = 2 Then
                bookmarksNavigator.MoveToBookmark("PIPSU")
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
            ElseIf cboEmployerCategory.SelectedIndex = 3 Then
                bookmarksNavigator.MoveToBookmark("PIPensioners ")
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
            ElseIf cboEmployerCategory.SelectedIndex = 4 Then
                bookmarksNavigator.MoveToBookmark("PIOther")
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
            ElseIf cboEmployerCategory.SelectedIndex = 5 Then
                bookmarksNavigator.MoveToBookmark("PINA")
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
            End If

            bookmarksNavigator.MoveToBookmark("PIEmail")
            bookmarksNavigator.InsertText(txtEmail.Text).ApplyCharacterFormat(chrformat)
            bookmarksNavigator.MoveToBookmark("PIMobNo")
            bookmarksNavigator.InsertText(txtMobileNo1.Text).ApplyCharacterFormat(chrformat)

            '************************************Return Details***************************
            Select Case cboReturnCode.Text
                ' The return code is matched on the combo's whole displayed text, code and
                ' description together. If a combo item is reworded, none of the nine boxes is
                ' ticked.
                Case "11-On or Before due date u/s 139(1)"
                    bookmarksNavigator.MoveToBookmark("returncode1")
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
                Case "12-Belated u/s 139(4)"
                    bookmarksNavigator.MoveToBookmark("returncode2")
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
                Case "13-In Response to Notice u/s 142(1)"
                    bookmarksNavigator.MoveToBookmark("returncode3")
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
                Case "14-In Response to Notice u/s 148"
                    bookmarksNavigator.MoveToBookmark("returncode4")
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
                Case "15-Response to Notice u/s 153A"
                    bookmarksNavigator.MoveToBookmark("returncode5")
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
                Case "16-Response to Notice u/s 153C"
                    bookmarksNavigator.MoveToBookmark("returncode6")
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
                Case "17-Revised u/s 139(5)"
                    bookmarksNavigator.MoveToBookmark("returncode7")
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
                Case "18-Defective u/s 139(9)"
                    bookmarksNavigator.MoveToBookmark("returncode8")
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
                Case "20-u/s 119(2)(b)"
                    bookmarksNavigator.MoveToBookmark("returncode9")
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
            End Select

            ' The receipt number, the original filing date, the notice date and the notice number
            ' are copied as shown, even when the chosen return code does not use them.
            bookmarksNavigator.MoveToBookmark("PIReceiptNo")
            bookmarksNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("DateOfFilingOriReturn")
            bookmarksNavigator.InsertText(txtRetDate.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("DateOfResponce")
            bookmarksNavigator.InsertText(mskNoticeDate.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("NoticeNumber")
            bookmarksNavigator.InsertText(txtNoticeNumber.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("PIAadhaar")
            bookmarksNavigator.InsertText(txtAadharNo.Text).ApplyCharacterFormat(chrformat)

            '************************************Part B****************************************
            '1. Gross Salary
            '(a) Salary as per provisions contained in section 17(1)
            bookmarksNavigator.MoveToBookmark("GrossSal")
            ' Gross salary is not read from a total box but rebuilt from the three parts. Val
            ' reads each box up to its first non-numeric character and gives 0 for an empty one,
            ' so 500000, empty and 20000 give 520000, inserted as text.
            bookmarksNavigator.InsertText(Val(txtSal.Text) + Val(txtSalLieu.Text) + Val(txtSalPer.Text)).ApplyCharacterFormat(chrformat)
            bookmarksNavigator.MoveToBookmark("Sal17_1")
            bookmarksNavigator.InsertText(txtSal.Text).ApplyCharacterFormat(chrformat)
            '(b)Value of perquisites under section 17(2) (as
            bookmarksNavigator.MoveToBookmark("Sal17_2")
            bookmarksNavigator.InsertText(txtSalPer.Text).ApplyCharacterFormat(chrformat)
            '(c) Profits in lieu of salary under section 17(3) (as
            bookmarksNavigator.MoveToBookmark("Sal17_3")
            bookmarksNavigator.InsertText(txtSalLieu.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("SalAllow")
            bookmarksNavigator.InsertText(txtSalAllow.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("SalNet")
            bookmarksNavigator.InsertText(txtSalNet.Text).ApplyCharacterFormat(chrformat)

            ' Each grid-to-table loop follows the same plan. Grid row i goes to table row j, one
            ' below the template's header rows. A new row is appended before every grid row except
            ' the last, so the template's own empty data row takes one of them. With 3 grid rows,
            ' rows 1 to 3 are written and only two rows are added.
            j = 0
            For i = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
                j = i + 1
                ' Tables are found by their position in the template's first section, and table 3
                ' is the allowances table. Inserting or removing a table in the template shifts
                ' every index used below.
                Dim table1 As IWTable = doc.Sections(0).Tables(3)
                ' AddRow(True, True) copies the format of the last row onto the new one. Because
                ' the last grid row gets no extra row, no empty row is left at the end of the
                ' table. With an empty grid the loop does not run and the template row stays
                ' blank.
                If i < sprSalAllowance_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True) 'https://www.syncfusion.com/forums/63250/adding-rows-in-existing-table 
                End If
                ' The first cell holds a serial number counted from 1. Grid columns 0 to 2 fill
                ' cells 1 to 3.
                table1(j, 0).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(chrformat)
                table1(j, 1).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(chrformat)
                table1(j, 2).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(chrformat)
                table1(j, 3).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(chrformat)
            Next

            ' 2. Deductions under section 16
            '(a) with respect to employment under section 16(ia)     
            bookmarksNavigator.MoveToBookmark("SalDed16")
            ' The section 16 total is rebuilt the same way as gross salary, from the three
            ' deductions. For example, 50000, empty and 2500 give 52500.
            bookmarksNavigator.InsertText(Val(txtSal16iaDed.Text) + Val(txtSal16iiDed.Text) + Val(txtSal16iiiDed.Text)).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("SalStdDed")
            bookmarksNavigator.InsertText(txtSal16iaDed.Text).ApplyCharacterFormat(chrformat)

            '(b) with respect to employment under section 16(ii) (Entertainment Allowance:)     
            bookmarksNavigator.MoveToBookmark("SalEW")
            bookmarksNavigator.InsertText(txtSal16iiDed.Text).ApplyCharacterFormat(chrformat)

            ' "5(c) Tax on employment"

            bookmarksNavigator.MoveToBookmark("SalPT")
            bookmarksNavigator.InsertText(txtSal16iiiDed.Text).ApplyCharacterFormat(chrformat)

            ' Salary income goes in as the form shows it, with no check that it equals gross
            ' salary less the deductions.
            bookmarksNavigator.MoveToBookmark("PartB1")
            bookmarksNavigator.InsertText(txtSalIncome.Text).ApplyCharacterFormat(chrformat)

            '2. Income from House Property (enter each house separately)
            '(a) Address of property 1 [Select Let-out, Self-occupied or Deemed to be let-out property] 

            If cboHPType.SelectedIndex = 0 Then
                ' The house-property type is ticked by combo index: 0 let-out, 1 self-occupied, 2
                ' deemed let-out. Any other index ticks nothing.
                bookmarksNavigator.MoveToBookmark("chkLetOut")
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
            ElseIf cboHPType.SelectedIndex = 1 Then ' Self Occupied Property selected
                bookmarksNavigator.MoveToBookmark("chkSelfOccupied")
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
            ElseIf cboHPType.SelectedIndex = 2 Then 'Deemed Let Out Property
                bookmarksNavigator.MoveToBookmark("chkDeemedLetOut")
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(chrformat)
            End If

            ' Each house-property figure goes in as shown in its text box, with nothing worked out
            ' here. Only one property is written.
            bookmarksNavigator.MoveToBookmark("HPGross")
            bookmarksNavigator.InsertText(txtHPRent.Text).ApplyCharacterFormat(chrformat)
            '(b) Municipal taxes paid:                                       
            bookmarksNavigator.MoveToBookmark("HPLocal")
            bookmarksNavigator.InsertText(txtHPMuncipal.Text).ApplyCharacterFormat(chrformat)
            '(c) Annual value (a-b)                                            
            bookmarksNavigator.MoveToBookmark("HPAnnual")
            bookmarksNavigator.InsertText(txtHPAnnu.Text).ApplyCharacterFormat(chrformat)

            '(d) 30% of Annual value
            bookmarksNavigator.MoveToBookmark("HP30")
            bookmarksNavigator.InsertText(txtHP30.Text).ApplyCharacterFormat(chrformat)
            '(e) Interest payable on borrowed capital        
            bookmarksNavigator.MoveToBookmark("HPInterest")
            bookmarksNavigator.InsertText(txtHpInterest.Text).ApplyCharacterFormat(chrformat)
            '   "(f) Arrears/Unrealised Rent received during the year"
            bookmarksNavigator.MoveToBookmark("HPArrears")
            bookmarksNavigator.InsertText(txtHPUnrealiseRent.Text).ApplyCharacterFormat(chrformat)
            '(g) Total (Total of Col 2 of item 2 to be carried to Col 2
            'Of Part B-TI
            bookmarksNavigator.MoveToBookmark("PartB2")
            bookmarksNavigator.InsertText(txtHouseIncome.Text).ApplyCharacterFormat(chrformat)

            '3. Other Sources ( Enter each other sources  separately)

            j = 0

            ' Other-source rows use the same scheme in table 5: one header row, a serial number,
            ' then grid columns 0 to 2.
            For i = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
                j = i + 1
                Dim table1 As IWTable = doc.Sections(0).Tables(5)
                If i < sprOS_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True) 'https://www.syncfusion.com/forums/63250/adding-rows-in-existing-table 
                End If
                table1(j, 0).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(chrformat)
                table1(j, 1).AddParagraph().AppendText(sprOS_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(chrformat)
                table1(j, 2).AddParagraph().AppendText(sprOS_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(chrformat)
                table1(j, 3).AddParagraph().AppendText(sprOS_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(chrformat)
            Next

            bookmarksNavigator.MoveToBookmark("PartB3")
            bookmarksNavigator.InsertText(txtOtherIncome.Text).ApplyCharacterFormat(chrformat)

            ' Deduction u/s 57(iia)
            bookmarksNavigator.MoveToBookmark("Ded57iia")
            bookmarksNavigator.InsertText(txtDed57iia.Text).ApplyCharacterFormat(chrformat)

            ' "4. Gross Total Income(1+2+3)"
            bookmarksNavigator.MoveToBookmark("PartB4")
            bookmarksNavigator.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(chrformat)

            '************************************Tax Payment Details***************************
            j = 0

            ' Tax payments go to table 11, which has three header rows, so grid row 0 lands on
            ' table row 3. Grid column 0 is not copied, because the serial number stands in cell
            ' 0, and grid columns 1 to 4 fill cells 1 to 4.
            For i = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1
                j = i + 3
                Dim table1 As IWTable = doc.Sections(0).Tables(11)
                If i < sprTxPayment_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True) 'https://www.syncfusion.com/forums/63250/adding-rows-in-existing-table 
                End If
                table1(j, 0).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(chrformat)
                table1(j, 1).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(chrformat)
                table1(j, 2).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(chrformat)
                table1(j, 3).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(chrformat)
                table1(j, 4).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chrformat)
            Next

            '************************************************TDS CONSOLIDATION***************************
            sprPreviewTDS_Sheet1.RowCount = 0
            ' The preview grid is emptied first so no rows from an earlier preview remain. It is
            ' then sized to the sum of the four source grids' filled rows. For example, 2 + 1 + 0
            ' + 1 gives 4 rows.
            sprPreviewTDS_Sheet1.RowCount = sprTDS16AB_Sheet1.NonEmptyRowCount + sprTDS16A_Sheet1.NonEmptyRowCount + sprTDS26QC_Sheet1.NonEmptyRowCount + sprTCS_Sheet1.NonEmptyRowCount

            ' pk is the next free preview row. As a local Short it starts at 0 on every call, and
            ' the four loops append in order: salary TDS, other TDS, 26QC, then TCS. The salary
            ' TDS grid has fewer columns, so its column 3 goes to preview column 4 and preview
            ' column 3 stays empty for those rows.
            For i = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                sprPreviewTDS_Sheet1.Cells(pk, 0).Text = sprTDS16AB_Sheet1.Cells(i, 0).Text
                sprPreviewTDS_Sheet1.Cells(pk, 1).Text = sprTDS16AB_Sheet1.Cells(i, 1).Text
                sprPreviewTDS_Sheet1.Cells(pk, 2).Text = sprTDS16AB_Sheet1.Cells(i, 2).Text
                sprPreviewTDS_Sheet1.Cells(pk, 4).Text = sprTDS16AB_Sheet1.Cells(i, 3).Text

                pk = pk + 1
            Next

            ' The second TDS grid maps column for column, 0 to 5. With 2 salary rows before it,
            ' its first row lands on preview row 2.
            For i = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
                sprPreviewTDS_Sheet1.Cells(pk, 0).Text = sprTDS16A_Sheet1.Cells(i, 0).Text
                sprPreviewTDS_Sheet1.Cells(pk, 1).Text = sprTDS16A_Sheet1.Cells(i, 1).Text
                sprPreviewTDS_Sheet1.Cells(pk, 2).Text = sprTDS16A_Sheet1.Cells(i, 2).Text
                sprPreviewTDS_Sheet1.Cells(pk, 3).Text = sprTDS16A_Sheet1.Cells(i, 3).Text
                sprPreviewTDS_Sheet1.Cells(pk, 4).Text = sprTDS16A_Sheet1.Cells(i, 4).Text
                sprPreviewTDS_Sheet1.Cells(pk, 5).Text = sprTDS16A_Sheet1.Cells(i, 5).Text

                pk = pk + 1
            Next

            ' Source column 1 of the 26QC grid is skipped, and columns 2 to 6 move one place left
            ' into preview columns 1 to 5. This lines them up with the other grids.
            For i = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                sprPreviewTDS_Sheet1.Cells(pk, 0).Text = sprTDS26QC_Sheet1.Cells(i, 0).Text
                sprPreviewTDS_Sheet1.Cells(pk, 1).Text = sprTDS26QC_Sheet1.Cells(i, 2).Text
                sprPreviewTDS_Sheet1.Cells(pk, 2).Text = sprTDS26QC_Sheet1.Cells(i, 3).Text
                sprPreviewTDS_Sheet1.Cells(pk, 3).Text = sprTDS26QC_Sheet1.Cells(i, 4).Text
                sprPreviewTDS_Sheet1.Cells(pk, 4).Text = sprTDS26QC_Sheet1.Cells(i, 5).Text
                sprPreviewTDS_Sheet1.Cells(pk, 5).Text = sprTDS26QC_Sheet1.Cells(i, 6).Text

                pk = pk + 1
            Next

            ' TCS rows copy columns 0 to 5 straight and take the last preview rows.
            For i = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                sprPreviewTDS_Sheet1.Cells(pk, 0).Text = sprTCS_Sheet1.Cells(i, 0).Text
                sprPreviewTDS_Sheet1.Cells(pk, 1).Text = sprTCS_Sheet1.Cells(i, 1).Text
                sprPreviewTDS_Sheet1.Cells(pk, 2).Text = sprTCS_Sheet1.Cells(i, 2).Text
                sprPreviewTDS_Sheet1.Cells(pk, 3).Text = sprTCS_Sheet1.Cells(i, 3).Text
                sprPreviewTDS_Sheet1.Cells(pk, 4).Text = sprTCS_Sheet1.Cells(i, 4).Text
                sprPreviewTDS_Sheet1.Cells(pk, 5).Text = sprTCS_Sheet1.Cells(i, 5).Text

                pk = pk + 1
            Next

            j = 0

            ' The merged rows go to table 12, which has three header rows. Preview columns 0 to 6
            ' fill cells 1 to 7 after the serial number. NonEmptyRowCount counts only up to the
            ' last filled preview row, so trailing empty rows add nothing.
            For i = 0 To sprPreviewTDS_Sheet1.NonEmptyRowCount - 1
                j = i + 3
                Dim table1 As IWTable = doc.Sections(0).Tables(12)
                If i < sprPreviewTDS_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True) 'https://www.syncfusion.com/forums/63250/adding-rows-in-existing-table 
                End If
                table1(j, 0).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(chrformat)
                table1(j, 1).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(chrformat)
                table1(j, 2).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(chrformat)
                table1(j, 3).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(chrformat)
                table1(j, 4).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(chrformat)
                table1(j, 5).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chrformat)
                table1(j, 6).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(chrformat)
                table1(j, 7).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chrformat)
            Next

            '************************************Tax Computation***************************
            'A Your Total Income is Rs.
            'B  Tax on Total Income
            bookmarksNavigator.MoveToBookmark("TaxOnTotalIncome")
            ' The tax computation is copied from the form's boxes as they stand. Rebate, cess,
            ' relief and totals are not recomputed, so the preview matches the screen only after
            ' the form's own calculation has run.
            bookmarksNavigator.InsertText(txtTaxPayableIncome.Text).ApplyCharacterFormat(chrformat)
            'C Rebate 87
            bookmarksNavigator.MoveToBookmark("Rebate87A")
            bookmarksNavigator.InsertText(txt87A.Text).ApplyCharacterFormat(chrformat)

            'D    Tax Payable after Rebate u/s 87A
            bookmarksNavigator.MoveToBookmark("TaxAfterRebate")
            bookmarksNavigator.InsertText(txtTaxPayableAfterRebate.Text).ApplyCharacterFormat(chrformat)

            'e Add: Health & Education Cess Amount @ 4 %
            bookmarksNavigator.MoveToBookmark("CessD3")
            bookmarksNavigator.InsertText(txtEducationCess.Text).ApplyCharacterFormat(chrformat)

            'F     Total Tax and Cess Payable
            bookmarksNavigator.MoveToBookmark("TotTaxAndCess")
            bookmarksNavigator.InsertText(txtTaxPlusSCEduCess.Text).ApplyCharacterFormat(chrformat)

            'G Relief under section 89
            bookmarksNavigator.MoveToBookmark("Relief")
            bookmarksNavigator.InsertText(txtRelief89.Text).ApplyCharacterFormat(chrformat)
            ' Interest under 234A, 234B and 234C and the 234F fee each go to their own bookmark.
            ' The combined tax-plus-interest figure is read from its own box, not added up here.
            bookmarksNavigator.MoveToBookmark("Int234A")
            bookmarksNavigator.InsertText(txtInterest234A.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Int234B")
            bookmarksNavigator.InsertText(txtInterest234B.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Int234C")
            bookmarksNavigator.InsertText(txtInterest234C.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Fee234F")
            bookmarksNavigator.InsertText(txtInterest234F.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("TotTaxIntrest")
            bookmarksNavigator.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("TotTaxPaid")
            bookmarksNavigator.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(chrformat)
            ' Amount payable and refund are both written. When one of them is empty or zero on the
            ' form, that is what appears.
            bookmarksNavigator.MoveToBookmark("AmountPayable")
            bookmarksNavigator.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(chrformat)
            bookmarksNavigator.MoveToBookmark("Refund")
            bookmarksNavigator.InsertText(txtRefund.Text).ApplyCharacterFormat(chrformat)

            '************************************Schedule EI***************************
            j = 0

            ' Exempt income goes to table 9, which has two header rows, so grid row 0 lands on
            ' table row 2. Serial, then grid columns 0 to 2.
            For i = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                j = i + 2
                Dim table1 As IWTable = doc.Sections(0).Tables(9)
                If i < sprExemptIncome_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True) 'https://www.syncfusion.com/forums/63250/adding-rows-in-existing-table 
                End If
                table1(j, 0).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(chrformat)
                table1(j, 1).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(chrformat)
                table1(j, 2).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(chrformat)
                table1(j, 3).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(chrformat)
            Next

            '************************************Schedule BA***************************
            Dim k As Short
            ' Schedule BA starts writing at cell 1, not 0, and uses k as its counter. With no
            ' filled rows nothing is written and no row is added.
            If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                For k = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
                    j = k + 2
                    Dim table1 As IWTable = doc.Sections(0).Tables(10)
                    If k < sprSchBA_Sheet1.NonEmptyRowCount - 1 Then
                        table1.AddRow(True, True) 'https://www.syncfusion.com/forums/63250/adding-rows-in-existing-table 
                    End If
                    table1(j, 1).AddParagraph().AppendText((k + 1).ToString()).ApplyCharacterFormat(chrformat)
                    table1(j, 2).AddParagraph().AppendText(sprSchBA_Sheet1.Cells(k, 0).Text).ApplyCharacterFormat(chrformat)
                    table1(j, 3).AddParagraph().AppendText(sprSchBA_Sheet1.Cells(k, 1).Text).ApplyCharacterFormat(chrformat)
                    table1(j, 4).AddParagraph().AppendText(sprSchBA_Sheet1.Cells(k, 2).Text).ApplyCharacterFormat(chrformat)
                    ' The tick in cell 5 appears only when grid column 3 is exactly "Yes". Any
                    ' other text, including "yes", leaves the cell empty.
                    If (sprSchBA_Sheet1.Cells(k, 3).Text = "Yes") Then
                        table1(j, 5).AddParagraph().AppendText("√").ApplyCharacterFormat(chrformat)
                    End If
                Next
            End If

            '************************************Schedule 80G***************************
            '*******************80GA*****************************
            j = 0

            ' Donations in the first 80G category go to table 17, which has three header rows.
            ' Cell 0 is left untouched and the serial number goes in cell 1.
            For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                j = i + 3
                Dim table1 As IWTable = doc.Sections(0).Tables(17)
                If i < spr80GA_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True) 'https://www.syncfusion.com/forums/63250/adding-rows-in-existing-table 
                End If
                table1(j, 1).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(chrformat)
                ' Cell 2 joins grid columns 0 to 4 with two spaces between them. Grid columns 5 to
                ' 9 fill cells 3 to 7. The same layout is used for the other three 80G categories.
                table1(j, 2).AddParagraph().AppendText(spr80GA_Sheet1.Cells(i, 0).Text + "  " + spr80GA_Sheet1.Cells(i, 1).Text + "  " + spr80GA_Sheet1.Cells(i, 2).Text + "  " + spr80GA_Sheet1.Cells(i, 3).Text + "  " + spr80GA_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chrformat)
                table1(j, 3).AddParagraph().AppendText(spr80GA_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(chrformat)
                table1(j, 4).AddParagraph().AppendText(spr80GA_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chrformat)
                table1(j, 5).AddParagraph().AppendText(spr80GA_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(chrformat)
                table1(j, 6).AddParagraph().AppendText(spr80GA_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(chrformat)
                table1(j, 7).AddParagraph().AppendText(spr80GA_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(chrformat)
            Next

            ' Category totals come from the form's boxes, not from adding up the table rows. They
            ' are cash, other modes, total donation and eligible amount, in bookmarks 1 to 4.
            bookmarksNavigator.MoveToBookmark("Sch80GATotal1")
            bookmarksNavigator.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GATotal2")
            bookmarksNavigator.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GATotal3")
            bookmarksNavigator.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GATotal4")
            bookmarksNavigator.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(chrformat)
            '*******************80GB*****************************
            j = 0

            ' The second category uses table 19. Tables 17, 19, 21 and 23 are two positions apart
            ' in the template, and each pair of loop and totals must point to its own one.
            For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                j = i + 3
                Dim table1 As IWTable = doc.Sections(0).Tables(19)
                If i < spr80GB_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True) 'https://www.syncfusion.com/forums/63250/adding-rows-in-existing-table 
                End If
                table1(j, 1).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(chrformat)
                table1(j, 2).AddParagraph().AppendText(spr80GB_Sheet1.Cells(i, 0).Text + "  " + spr80GB_Sheet1.Cells(i, 1).Text + "  " + spr80GB_Sheet1.Cells(i, 2).Text + "  " + spr80GB_Sheet1.Cells(i, 3).Text + "  " + spr80GB_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chrformat)
                table1(j, 3).AddParagraph().AppendText(spr80GB_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(chrformat)
                table1(j, 4).AddParagraph().AppendText(spr80GB_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chrformat)
                table1(j, 5).AddParagraph().AppendText(spr80GB_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(chrformat)
                table1(j, 6).AddParagraph().AppendText(spr80GB_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(chrformat)
                table1(j, 7).AddParagraph().AppendText(spr80GB_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(chrformat)
            Next

            bookmarksNavigator.MoveToBookmark("Sch80GBTotal1")
            bookmarksNavigator.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GBTotal2")
            bookmarksNavigator.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GBTotal3")
            bookmarksNavigator.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GBTotal4")
            bookmarksNavigator.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(chrformat)
            '*******************80GC*****************************
            j = 0

            ' The third category uses table 21 with the same layout.
            For i = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                j = i + 3
                Dim table1 As IWTable = doc.Sections(0).Tables(21)
                If i < spr80GC_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True) 'https://www.syncfusion.com/forums/63250/adding-rows-in-existing-table 
                End If
                table1(j, 1).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(chrformat)
                table1(j, 2).AddParagraph().AppendText(spr80GC_Sheet1.Cells(i, 0).Text + "  " + spr80GC_Sheet1.Cells(i, 1).Text + "  " + spr80GC_Sheet1.Cells(i, 2).Text + "  " + spr80GC_Sheet1.Cells(i, 3).Text + "  " + spr80GC_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chrformat)
                table1(j, 3).AddParagraph().AppendText(spr80GC_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(chrformat)
                table1(j, 4).AddParagraph().AppendText(spr80GC_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chrformat)
                table1(j, 5).AddParagraph().AppendText(spr80GC_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(chrformat)
                table1(j, 6).AddParagraph().AppendText(spr80GC_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(chrformat)
                table1(j, 7).AddParagraph().AppendText(spr80GC_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(chrformat)
            Next

            bookmarksNavigator.MoveToBookmark("Sch80GCTotal1")
            bookmarksNavigator.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GCTotal2")
            bookmarksNavigator.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GCTotal3")
            bookmarksNavigator.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GCTotal4")
            bookmarksNavigator.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(chrformat)
            '*******************80GD*****************************
            j = 0

            ' The fourth category uses table 23 with the same layout. Its cash total is read from
            ' txtCashDonationd, spelled with a lower-case d.
            For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                j = i + 3
                Dim table1 As IWTable = doc.Sections(0).Tables(23)
                If i < spr80GD_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True) 'https://www.syncfusion.com/forums/63250/adding-rows-in-existing-table 
                End If
                table1(j, 1).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(chrformat)
                table1(j, 2).AddParagraph().AppendText(spr80GD_Sheet1.Cells(i, 0).Text + "  " + spr80GD_Sheet1.Cells(i, 1).Text + "  " + spr80GD_Sheet1.Cells(i, 2).Text + "  " + spr80GD_Sheet1.Cells(i, 3).Text + "  " + spr80GD_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(chrformat)
                table1(j, 3).AddParagraph().AppendText(spr80GD_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(chrformat)
                table1(j, 4).AddParagraph().AppendText(spr80GD_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chrformat)
                table1(j, 5).AddParagraph().AppendText(spr80GD_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(chrformat)
                table1(j, 6).AddParagraph().AppendText(spr80GD_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(chrformat)
                table1(j, 7).AddParagraph().AppendText(spr80GD_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(chrformat)
            Next

            bookmarksNavigator.MoveToBookmark("Sch80GDTotal1")
            bookmarksNavigator.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GDTotal2")
            bookmarksNavigator.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GDTotal3")
            bookmarksNavigator.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GDTotal4")
            bookmarksNavigator.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(chrformat)

            '*******************Total 80GE *****************************
            bookmarksNavigator.MoveToBookmark("Sch80GETotal1")
            ' The overall 80G totals are read from their own boxes, so they are not summed from
            ' the four category totals above.
            bookmarksNavigator.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GETotal2")
            bookmarksNavigator.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GETotal3")
            bookmarksNavigator.InsertText(txtTotalDonat80G.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GETotal4")
            bookmarksNavigator.InsertText(txtTotEligibleDonat80G.Text).ApplyCharacterFormat(chrformat)

            '******************************************************Schedule 80GGA*************************************
            j = 0

            ' 80GGA donations go to table 27, which has three header rows. Its layout is one
            ' column wider than 80G: grid column 0 goes alone in cell 2, columns 1 to 5 are joined
            ' into cell 3, and columns 6 to 10 fill cells 4 to 8.
            For i = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
                j = i + 3
                Dim table1 As IWTable = doc.Sections(0).Tables(27)
                If i < spr80GGA_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True) 'https://www.syncfusion.com/forums/63250/adding-rows-in-existing-table 
                End If
                table1(j, 1).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(chrformat)
                table1(j, 2).AddParagraph().AppendText(spr80GGA_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(chrformat)
                table1(j, 3).AddParagraph().AppendText(spr80GGA_Sheet1.Cells(i, 1).Text + "  " + spr80GGA_Sheet1.Cells(i, 2).Text + "  " + spr80GGA_Sheet1.Cells(i, 3).Text + "  " + spr80GGA_Sheet1.Cells(i, 4).Text + "  " + spr80GGA_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(chrformat)
                table1(j, 4).AddParagraph().AppendText(spr80GGA_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(chrformat)
                table1(j, 5).AddParagraph().AppendText(spr80GGA_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(chrformat)
                table1(j, 6).AddParagraph().AppendText(spr80GGA_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(chrformat)
                table1(j, 7).AddParagraph().AppendText(spr80GGA_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(chrformat)
                table1(j, 8).AddParagraph().AppendText(spr80GGA_Sheet1.Cells(i, 10).Text).ApplyCharacterFormat(chrformat)
            Next

            ' The 80GGA totals are cash, other modes, total donation and eligible amount, each
            ' read from its own box.
            bookmarksNavigator.MoveToBookmark("Sch80GGADIC")
            bookmarksNavigator.InsertText(txt80GGACash.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GGADIOM")
            bookmarksNavigator.InsertText(txt80GGAOthMode.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GGATotDontn")
            bookmarksNavigator.InsertText(txt80GGADonation.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Sch80GGATotal2")
            bookmarksNavigator.InsertText(txt80GGAEligibleDon.Text).ApplyCharacterFormat(chrformat)

            '************************************Verification***************************
            bookmarksNavigator.MoveToBookmark("VerFullName")
            ' The verification part uses its own name and PAN boxes, not the full name built above
            ' or the Part A PAN.
            bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("VerFatherName")
            bookmarksNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("PAN")
            bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("PITown")
            bookmarksNavigator.InsertText(txtFormPlace.Text).ApplyCharacterFormat(chrformat)

            '   "Date of Signing of this form"
            bookmarksNavigator.MoveToBookmark("VerDate")
            bookmarksNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("Capacity")
            ' The capacity goes in as the combo's text.
            bookmarksNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(chrformat)
            '"Verification w.r.to TRP"
            bookmarksNavigator.MoveToBookmark("TRPName")
            bookmarksNavigator.InsertText(txtNameOfTRP.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("TRPAmount")
            bookmarksNavigator.InsertText(txtTRPAmount.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("TRPNo")
            bookmarksNavigator.InsertText(txtTRPIDNo.Text).ApplyCharacterFormat(chrformat)

            'Part C: each deduction amount from the deduction grid goes to its own bookmark
            For i As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                ' Deduction rows with an empty section cell are skipped. The loop reads the whole
                ' filled range, so empty rows between entries are passed over.
                If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                    Dim mark1 As String = ""
                    ' The grid's section code picks the Part C bookmark. A section not listed
                    ' keeps mark1 as "", so it matches none of the Part C bookmarks. If two rows
                    ' share a section, both are written at the same bookmark.
                    Select Case sprDeduction_Sheet1.Cells(i, 0).Text
                        Case "80C"
                            mark1 = "PartC80C"
                        Case "80CCC"
                            mark1 = "PartC80CCC"
                        Case "80CCDEmployeeOrSE"
                            mark1 = "PartC80CCD1"
                        Case "80CCDEmployer"
                            mark1 = "PartC80CCD2"
                        Case "80CCD1B"
                            mark1 = "PartC80CCD1B"
                        Case "80CCG"
                            mark1 = "PartC80CCG"
                        Case "80DD"
                            mark1 = "PartC80DD"
                        Case "80DDB"
                            mark1 = "PartC80DDB"
                        Case "80E"
                            mark1 = "PartC80E"
                        Case "80EE"
                            mark1 = "PartC80EE"
                        Case "80G"
                            mark1 = "PartC80G"
                        Case "80GG"
                            mark1 = "PartC80GG"
                        Case "80GGA"
                            mark1 = "PartC80GGA"
                        Case "80GGC"
                            mark1 = "PartC80GGC"
                        Case "80TTA"
                            mark1 = "PartC80TTA"
                        Case "80TTB"
                            mark1 = "PartC80TTB"
                        Case "80U"
                            mark1 = "PartC80U"
                        Case "80EEA"
                            mark1 = "PartC80EEA"
                        Case "80EEB"
                            mark1 = "PartC80EEB"
                        Case "80D"
                            mark1 = "PartC80D"
                    End Select
                    bookmarksNavigator.MoveToBookmark(mark1) 'https://www.syncfusion.com/forums/958/DocIO-Assemblies
                    ' The amount is taken from grid column 2 through Val, so an empty cell is
                    ' written as 0 and only the leading number of the cell is used.
                    bookmarksNavigator.InsertText(Val(sprDeduction_Sheet1.Cells(i, 2).Value)).ApplyCharacterFormat(chrformat)
                End If
            Next

            'D. Total deductions and total income
            bookmarksNavigator.MoveToBookmark("PartCTotalDeduction")
            ' The total deduction and total income are taken from the form's boxes, not added up
            ' from the Part C rows.
            bookmarksNavigator.InsertText(txtTotalDeduction.Text).ApplyCharacterFormat(chrformat)

            bookmarksNavigator.MoveToBookmark("PartCTotalIncome")
            bookmarksNavigator.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(chrformat)


            ' The file is saved in the ITRWord folder under the start-up folder, so that folder
            ' must exist. The file name is the PAN text followed directly by "ITR2 AY " and strAY.
            ' Running the preview again for the same PAN and year overwrites the earlier file.
            doc.Save(Application.StartupPath & "\ITRWord\" & txtPAN.Text & "ITR2 AY " & strAY.ToString + ".docx")


            ' Process.Start with a document path opens it in the program linked to .docx files.
            ' The preview is then shown outside this application.
            Process.Start(Application.StartupPath & "\ITRWord\" & txtPAN.Text & "ITR2 AY " & strAY.ToString + ".docx")

            ' The cursor is set back to normal here even if statements above failed, because On
            ' Error Resume Next lets control reach this line.
            Cursor = Cursors.Default
        End If
    End Sub

End Class
