' Fills a Word template for the ITR-4 return of the assessment year held in strAY with the values
' on this form, then opens the result. WordITRPreview stops early when no PAN is entered.
' Otherwise it opens the template Report\ITR4-23 under the application folder and works through it
' from top to bottom. A single BookmarksNavigator is moved to each named bookmark and receives a
' text box value, a tick mark or a computed sum. Grid schedules are copied row by row into
' template tables, found by their position in the first section. The filled document is saved
' under ITRWord with a name built from the PAN and strAY, then launched.
Imports AlleRo.TPITRMod1
Imports Microsoft.VisualBasic
Imports System.Windows.Forms


Imports System.Environment
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO

Partial Public Class frmITR4U_23
    Inherits Form

    ''' <summary>
    ''' Produces the filled ITR-4 document in one pass. Everything is changed in memory, and nothing
    ''' is written to disk until the single Save near the end. If the method stops part way, no
    ''' output file is created.
    ''' </summary>
    Private Sub WordITRPreview()

        ' The wait cursor is put back in exactly two places: on the early exit just below and
        ' after the saved document has been launched.
        Me.Cursor = Cursors.WaitCursor
        ' PAN is the only input checked before work starts. The test is plain equality with empty
        ' text, so a PAN made only of spaces passes. The PAN also begins the output file name, so
        ' without it the name would start directly with ITR4 AY.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim FileName As String = Application.StartupPath + "\Report\ITR4-23"
        ' The template path has no extension and is opened as a .dot template. The finished
        ' document is saved into the ITRWord folder, not back to this path, so the template file
        ' on disk is never changed by this method.
        Dim document As WordDocument = New WordDocument(Application.StartupPath + "\Report\ITR4-23", FormatType.Dot)
        ' One navigator serves the whole method and holds a single current position. Each
        ' InsertText writes at whatever bookmark the most recent MoveToBookmark selected. Every
        ' insert must therefore stay directly after the MoveToBookmark for its own field; swapping
        ' the order of two pairs puts values into the wrong boxes.
        Dim Bmk_Nav As BookmarksNavigator = New BookmarksNavigator(document)
        ' Shared bold, 9-point Times New Roman format. It is applied to every value written into
        ' the template, both at bookmarks and in table cells, so changing these three settings
        ' restyles the whole output.
        Dim Character_Format As WCharacterFormat = New WCharacterFormat(document)
        Dim Char_Format As WCharacterFormat = New WCharacterFormat(document)
        Character_Format.Bold = True
        Character_Format.FontSize = 9
        Character_Format.FontName = "Times New Roman"
        ' The full name is joined with single spaces, and a blank middle or last name is skipped.
        ' For example, first A, middle empty and last C gives "A C", never "A  C" with a double
        ' space.
        Dim NameAssessee As String = Me.txtFirstName.Text
        If Me.txtMiddleName.Text <> "" Then
            NameAssessee = NameAssessee & " " & Me.txtMiddleName.Text
        End If
        If Me.txtLastName.Text <> "" Then
            NameAssessee = NameAssessee & " " & Me.txtLastName.Text
        End If
        Bmk_Nav.MoveToBookmark("FooterName")
        ' The footer gets the joined name, one space, then strAY. The name parts are written
        ' separately again just below.
        Bmk_Nav.InsertText(NameAssessee + " " + strAY).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PIFirst")
        ' An empty text box inserts empty text, so its bookmark stays visually blank rather than
        ' showing a placeholder.
        Bmk_Nav.InsertText(Me.txtFirstName.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PIMidd")
        Bmk_Nav.InsertText(Me.txtMiddleName.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PILast")
        Bmk_Nav.InsertText(Me.txtLastName.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PIPAN")
        Bmk_Nav.InsertText(Me.txtPAN.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PIDOB")
        ' The date is the Text of the masked box, inserted exactly as it appears, separators
        ' included.
        Bmk_Nav.InsertText(Me.mskDOB.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PIFlat")
        Bmk_Nav.InsertText(Me.txtAddress1.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PIPremises")
        Bmk_Nav.InsertText(Me.txtAddress2.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PIRoad")
        Bmk_Nav.InsertText(Me.txtAddress3.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PIArea")
        Bmk_Nav.InsertText(Me.txtAddress4.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PICity")
        Bmk_Nav.InsertText(Me.txtCity.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PICountry")
        ' Country and state come from the combos' displayed Text, so a value typed into the combo
        ' is printed even if it is not one of the list items.
        Bmk_Nav.InsertText(Me.cboCountry.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PIState")
        Bmk_Nav.InsertText(Me.cboState.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PIPIN")
        Bmk_Nav.InsertText(Me.txtPIN.Text).ApplyCharacterFormat(Character_Format)
        ' Employer category is chosen by list position, not by text. Indexes 0 to 8 each tick one
        ' bookmark, so reordering the combo's items changes which box gets the tick. With nothing
        ' selected the index is -1 and no box is ticked.
        If cboEmployerCategory.SelectedIndex = 0 Then
            Bmk_Nav.MoveToBookmark("PIGovt")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf cboEmployerCategory.SelectedIndex = 1 Then
            Bmk_Nav.MoveToBookmark("PISGovt")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf cboEmployerCategory.SelectedIndex = 2 Then
            Bmk_Nav.MoveToBookmark("PIPSU")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf cboEmployerCategory.SelectedIndex = 3 Then
            Bmk_Nav.MoveToBookmark("PIPensionersCG")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf cboEmployerCategory.SelectedIndex = 4 Then
            Bmk_Nav.MoveToBookmark("PIPensionersSG")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf cboEmployerCategory.SelectedIndex = 5 Then
            Bmk_Nav.MoveToBookmark("PIPensionersPSU")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf cboEmployerCategory.SelectedIndex = 6 Then
            Bmk_Nav.MoveToBookmark("PIPensionersOTH")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf cboEmployerCategory.SelectedIndex = 7 Then
            Bmk_Nav.MoveToBookmark("PIOther")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf cboEmployerCategory.SelectedIndex = 8 Then
            Bmk_Nav.MoveToBookmark("PINA")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End If
        ' Yes/No questions compare the combo text exactly, so only the strings Yes and No tick a
        ' box. Any other text, including empty text or a different letter case, leaves both boxes
        ' unticked.
        If cboSevenProvo.Text = "Yes" Then
            Bmk_Nav.MoveToBookmark("incomeunder139Yes")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf cboSevenProvo.Text = "No" Then
            Bmk_Nav.MoveToBookmark("incomeunder139No")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End If

        ' Yes ticks its box and also writes the amount beside it. No ticks only its own box and
        ' leaves the amount bookmark empty. The travel and electricity questions that follow work
        ' the same way.
        If cboDiposited1Crore.Text = "Yes" Then
            Bmk_Nav.MoveToBookmark("exceed1croreYes")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Bmk_Nav.MoveToBookmark("amount1")
            Bmk_Nav.InsertText(Me.txtDiposited1Crore.Text).ApplyCharacterFormat(Character_Format)
        ElseIf cboDiposited1Crore.Text = "No" Then
            Bmk_Nav.MoveToBookmark("exceed1croreNo")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End If

        If cboTravelExpenses.Text = "Yes" Then
            Bmk_Nav.MoveToBookmark("exceed2lakhsYes")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Bmk_Nav.MoveToBookmark("amount2")
            ' The amount text is copied as typed, with no conversion through Val, so any commas or
            ' spaces the user entered appear in the document unchanged.
            Bmk_Nav.InsertText(Me.txtTravelExpenses.Text).ApplyCharacterFormat(Character_Format)
        ElseIf cboTravelExpenses.Text = "No" Then
            Bmk_Nav.MoveToBookmark("exceed2lakhsNo")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End If

        If cboElectric.Text = "Yes" Then
            Bmk_Nav.MoveToBookmark("exceed1lakhYes")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Bmk_Nav.MoveToBookmark("amount3")
            Bmk_Nav.InsertText(Me.txtElectric.Text).ApplyCharacterFormat(Character_Format)
        ElseIf cboElectric.Text = "No" Then
            Bmk_Nav.MoveToBookmark("exceed1lakhNo")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End If

        ' Representative name, capacity, address and PAN are written only when the answer is Yes.
        ' With No, or any other text, those four bookmarks receive nothing.
        If cboAsseseeRepFlg.Text = "Yes" Then
            Bmk_Nav.MoveToBookmark("RepresentativeYes")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Bmk_Nav.MoveToBookmark("repName")
            Bmk_Nav.InsertText(Me.txtReprName.Text).ApplyCharacterFormat(Character_Format)
            Bmk_Nav.MoveToBookmark("repCapacity")
            Bmk_Nav.InsertText(Me.cboRepCapacity.Text).ApplyCharacterFormat(Character_Format)
            Bmk_Nav.MoveToBookmark("repAddress")
            Bmk_Nav.InsertText(Me.txtReprAddress.Text).ApplyCharacterFormat(Character_Format)
            Bmk_Nav.MoveToBookmark("repPAN")
            Bmk_Nav.InsertText(Me.mskReprPAN.Text).ApplyCharacterFormat(Character_Format)
        ElseIf cboAsseseeRepFlg.Text = "No" Then
            Bmk_Nav.MoveToBookmark("RepresentativeNo")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End If

        ' Each of the two senior-citizen questions ticks one of three boxes, chosen by exact item
        ' text. The third option must match the list string character for character, including the
        ' space after the slash.
        Select Case cboSeniorCitizenFlag.Text
            ' Assessee Senior Ctzn Flag
            Case "Yes"
                Bmk_Nav.MoveToBookmark("Sch80D1Y")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)

            Case "No"
                Bmk_Nav.MoveToBookmark("Sch80D1N")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)

            Case "Not claiming for Self/ Family"
                Bmk_Nav.MoveToBookmark("Sch80D1NotClaim")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End Select

        Select Case cboParentsSeniorCitizenFlag.Text
            ' Parents Senior Ctzn Flag
            Case "Yes"
                Bmk_Nav.MoveToBookmark("Sch80D2Y")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)

            Case "No"
                Bmk_Nav.MoveToBookmark("Sch80D2N")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)

            Case "Not claiming for Parents"
                Bmk_Nav.MoveToBookmark("Sch80D2NotClaim")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End Select

        ' The 80D amounts below are written whatever option was ticked above. Even when a "not
        ' claiming" option is selected, any amounts left in these boxes still appear.
        Bmk_Nav.MoveToBookmark("Sch80D1a")
        Bmk_Nav.InsertText(Me.txtSelfAndFamily.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D1ai")
        Bmk_Nav.InsertText(Me.txtHealthInsPremSlfFam.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D1aii")
        Bmk_Nav.InsertText(Me.txtPrevHlthChckUpSlfFam.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D1b")
        Bmk_Nav.InsertText(Me.txtSelfAndFamilySeniorCitizen.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D1bi")
        Bmk_Nav.InsertText(Me.txtHlthInsPremSlfFamSrCtzn.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D1bii")
        Bmk_Nav.InsertText(Me.txtPrevHlthChckUpSlfFamSrCtzn.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D1biii")
        Bmk_Nav.InsertText(Me.txtMedicalExpSlfFamSrCtzn.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D2a")
        ' The parents' rows mirror the self-and-family rows above: a heading amount first, then
        ' its premium, check-up and, for senior citizens, medical expense parts.
        Bmk_Nav.InsertText(Me.txtParents.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D2ai")
        Bmk_Nav.InsertText(Me.txtHlthInsPremParents.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D2aii")
        Bmk_Nav.InsertText(Me.txtPrevHlthChckUpParents.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D2b")
        Bmk_Nav.InsertText(Me.txtParentsSeniorCitizen.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D2bi")
        Bmk_Nav.InsertText(Me.txtHlthInsPremParentsSrCtzn.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D2bii")
        Bmk_Nav.InsertText(Me.txtPrevHlthChckUpParentsSrCtzn.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D2biii")
        Bmk_Nav.InsertText(Me.txtMedicalExpParentsSrCtzn.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Sch80D3")
        ' The eligible deduction is copied from its box as shown; it is not recomputed from the
        ' amounts written above.
        Bmk_Nav.InsertText(Me.txtEligibleAmountOfDedn.Text).ApplyCharacterFormat(Character_Format)

        ' Status is chosen by list position. Indexes 0 and 1 tick their own boxes. The Else sends
        ' every other index to PIF, including -1 when nothing is selected, so PIF is ticked even
        ' if the user never picked a status.
        If cboStatus.SelectedIndex = 0 Then
            Bmk_Nav.MoveToBookmark("PII")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf cboStatus.SelectedIndex = 1 Then
            Bmk_Nav.MoveToBookmark("PIH")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        Else
            Bmk_Nav.MoveToBookmark("PIF")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End If

        ' Contact details are copied as typed. The STD code and phone number go to separate
        ' bookmarks and are not joined here.
        Bmk_Nav.MoveToBookmark("PIEmail")
        Bmk_Nav.InsertText(Me.txtEmail.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PISTD")
        Bmk_Nav.InsertText(Me.txtSTDCode.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PIPhone")
        Bmk_Nav.InsertText(Me.txtPhoneNo.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PIMob2")
        Bmk_Nav.InsertText(Me.txtMobileNo2.Text).ApplyCharacterFormat(Character_Format)


        ' Return type is matched on the full item text, code and description together, so editing
        ' the wording of a combo item stops its tick. The bookmark numbers do not follow the
        ' codes: 17-Revised Return-139(5) ticks PIReturnField3 and 15-u/s 153A ticks
        ' PIReturnField9. Text outside these nine cases ticks nothing.
        Select Case cboReturnCode.Text
            Case "11-Before due date-139(1)"
                Bmk_Nav.MoveToBookmark("PIReturnField1")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Case "12-After due date-139(4)"
                Bmk_Nav.MoveToBookmark("PIReturnField2")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Case "13-In Response to Notice-u/s 142(1)"
                Bmk_Nav.MoveToBookmark("PIReturnField5")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Case "14-In Response to Notice-u/s 148"
                Bmk_Nav.MoveToBookmark("PIReturnField6")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Case "15-u/s 153A"
                Bmk_Nav.MoveToBookmark("PIReturnField9")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Case "16-Response to Notice-u/s 153A/153C"
                Bmk_Nav.MoveToBookmark("PIReturnField7")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Case "17-Revised Return-139(5)"
                Bmk_Nav.MoveToBookmark("PIReturnField3")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Case "18-Response to Notice-u/s 139(9)"
                Bmk_Nav.MoveToBookmark("PIReturnField4")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Case "20-u/s 119(2)(b)"
                Bmk_Nav.MoveToBookmark("PIReturnField8")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End Select

        Bmk_Nav.MoveToBookmark("PIReceiptNo")
        ' The acknowledgement number is copied as typed into the receipt bookmark, whatever return
        ' type was chosen above.
        Bmk_Nav.InsertText(Me.txtAcknowNo.Text).ApplyCharacterFormat(Character_Format)

        ''11-New Tax Regime Option
        Select Case cboTaxnew1.Text
            ' Only Yes and No are handled; any other combo text ticks neither new-regime box.
            Case "Yes"
                Bmk_Nav.MoveToBookmark("NewTaxRegimeYes")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Case "No"
                Bmk_Nav.MoveToBookmark("NewTaxRegimeNo")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End Select

        ' The five radio buttons are tested in this order, and the first one checked wins. If none
        ' is checked, no option box is ticked.
        If rdoOptNow.Checked = True Then
            Bmk_Nav.MoveToBookmark("NewTaxRegimeOptingNow")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf rdoNotOpt.Checked = True Then
            Bmk_Nav.MoveToBookmark("NewTaxRegimeNotOpting")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf rdoContOpt.Checked = True Then
            Bmk_Nav.MoveToBookmark("NewTaxRegimeContOpting")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf rdoOptOut.Checked = True Then
            Bmk_Nav.MoveToBookmark("NewTaxRegimetOptingOut")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf rdoNoteligible.Checked = True Then
            Bmk_Nav.MoveToBookmark("NewTaxRegimetOptingNA")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End If

        ' Date and acknowledgement number share one bookmark, separated by two spaces. When both
        ' are blank, only the two spaces are inserted.
        Bmk_Nav.MoveToBookmark("NewTaxRegimeAckNo")
        Bmk_Nav.InsertText(Me.mskForm10IEDate.Text & "  " & Me.txtForm10IEAckNo.Text).ApplyCharacterFormat(Character_Format)

        Select Case cboTaxnew1.Text
            Case "Yes"
                Bmk_Nav.MoveToBookmark("NewTaxRegimeYes")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Case "No"
                Bmk_Nav.MoveToBookmark("NewTaxRegimeNo")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End Select

        Bmk_Nav.MoveToBookmark("NewTaxRegimetEearlierAY")
        ' Earlier-year details for opting in: the year comes from CboAY1, and the date and
        ' acknowledgement number are joined with two spaces as above.
        Bmk_Nav.InsertText(Me.CboAY1.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("NewTaxRegimetEearlierAckDate")
        Bmk_Nav.InsertText(Me.mskForm10IEDate1.Text & "  " & Me.txtForm10IEAckNo1.Text).ApplyCharacterFormat(Character_Format)

        ' Opt-out answer from cboTaxnew2. As with the other Yes/No combos, any text other than
        ' exactly Yes or No ticks nothing.
        Select Case cboTaxnew2.Text
            Case "Yes"
                Bmk_Nav.MoveToBookmark("NewTaxRegimeoutYes")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
            Case "No"
                Bmk_Nav.MoveToBookmark("NewTaxRegimeoutNo")
                Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End Select


        Bmk_Nav.MoveToBookmark("NewTaxRegimetoutEearlierAY")
        ' Earlier-year opt-out details use the second set of controls, CboAY2, mskForm10IEDate2
        ' and txtForm10IEAckNo2, in the same two-space format.
        Bmk_Nav.InsertText(Me.CboAY2.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("NewTaxRegimetoutEearlierAckDate")
        Bmk_Nav.InsertText(Me.mskForm10IEDate2.Text & "  " & Me.txtForm10IEAckNo2.Text).ApplyCharacterFormat(Character_Format)

        ''12
        If cboclauseiv7provisio139i.Text = "Yes" Then
            Bmk_Nav.MoveToBookmark("clauseiv7provisio139iYes")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf cboclauseiv7provisio139i.Text = "No" Then
            Bmk_Nav.MoveToBookmark("clauseiv7provisio139iNo")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        End If
        ' The original filing date and the notice date are written whatever return code was
        ' chosen. The notice date is the masked box's text as displayed.
        Bmk_Nav.MoveToBookmark("DateOfFilingOriReturn")
        Bmk_Nav.InsertText(Me.txtRetDate.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("DateOfResponse")
        Bmk_Nav.InsertText(Me.mskNoticeDate.Text).ApplyCharacterFormat(Character_Format)

        ' The navigator is moved once, and exactly one text is inserted. The Aadhaar number is
        ' used when it is filled; otherwise the txtAadharId text is used, which may itself be
        ' empty.
        Bmk_Nav.MoveToBookmark("PIAadhaar")
        If Me.txtAadharNo.Text <> "" Then
            Bmk_Nav.InsertText(Me.txtAadharNo.Text).ApplyCharacterFormat(Character_Format)
        Else
            Bmk_Nav.InsertText(Me.txtAadharId.Text).ApplyCharacterFormat(Character_Format)
        End If

        ''---------PART B -- Computation of Income from Business or Profession
        Bmk_Nav.MoveToBookmark("PartB1")
        ' The business income total is copied from its box, not rebuilt from the business schedule
        ' filled further down.
        Bmk_Nav.InsertText(Me.txtBusinessIncome.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("SalGross")
        ' Gross salary is computed here, not read from a box. Val reads each text as a number,
        ' treats empty text as 0 and stops at the first character that cannot belong to a number.
        ' So 500000, empty and 20000 give 520000, while 5,00,000 counts as only 5. The Double
        ' result becomes text when inserted.
        Bmk_Nav.InsertText(Val(Me.txtSal.Text) + Val(Me.txtSalLieu.Text) + Val(Me.txtSalPer.Text)).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("SalIncome")
        ' The three salary parts are also shown one by one. Note the pairing: SalPer receives
        ' txtSalPer and SalProfit receives txtSalLieu.
        Bmk_Nav.InsertText(Me.txtSal.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("SalPer")
        Bmk_Nav.InsertText(Me.txtSalPer.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("SalProfit")
        Bmk_Nav.InsertText(Me.txtSalLieu.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("SalAllow")
        ' Allowances and the 89A-related amounts are copied as typed; none of them enters the
        ' gross sum above.
        Bmk_Nav.InsertText(Me.txtSalAllow.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("IncomeClaimed89A")
        Bmk_Nav.InsertText(Me.txtIncreliefus89A.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("SalNet")
        ' Net salary comes from its own box and is not derived from the gross and deduction
        ' figures written here.
        Bmk_Nav.InsertText(Me.txtSalNet.Text).ApplyCharacterFormat(Character_Format)
        ' Loop counter and target row index for the grid-to-table copies below. Both are Int16, so
        ' a grid reporting more than 32767 non-empty rows would overflow them.
        Dim iCnt1 As Int16
        Dim i As Int16 = 0
        ''Table - 4
        For iCnt1 = 0 To sprSal89A_Sheet1.NonEmptyRowCount - 1

            ' Each non-empty grid row becomes one table row. A row is appended first, then grid
            ' row iCnt1 is written to table row iCnt1 + 1, leaving row 0 as it came from the
            ' template. With NonEmptyRowCount 0, the loop runs zero times and the table is left as
            ' it is.
            i = iCnt1 + 1
            ' Tables are found by their position in the first section. These indexes stay correct
            ' only while the template keeps its tables in this order. Adding rows does not change
            ' how many tables there are, so earlier loops never shift the indexes used by later
            ' ones.
            Dim Table4 As IWTable = document.Sections(0).Tables(3)
            ' AddRow(True, True) appends a row that copies the last row's formatting and creates
            ' its cells, so the cells addressed on the next lines exist.
            Table4.AddRow(True, True)
            ' Column 0 gets a serial number starting at 1. Columns 1 and 2 get the grid's first
            ' two cells as displayed text.
            Dim Para1 As IWParagraph = (CType(Table4(i, 0), WTextBody)).AddParagraph
            Para1.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table4(i, 1), WTextBody).AddParagraph.AppendText(sprSal89A_Sheet1.Cells(iCnt1, 0).Text).ApplyCharacterFormat(Character_Format)
            CType(Table4(i, 2), WTextBody).AddParagraph.AppendText(sprSal89A_Sheet1.Cells(iCnt1, 1).Text).ApplyCharacterFormat(Character_Format)
        Next

        ' The allowance grid goes to table 4 under the same rule: append, then write row iCnt1 +
        ' 1. Here grid columns 0 to 2 fill table columns 1 to 3.
        For iCnt1 = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
            i = iCnt1 + 1
            Dim Table4 As IWTable = document.Sections(0).Tables(4)
            Table4.AddRow(True, True)
            Dim Para1 As IWParagraph = (CType(Table4(i, 0), WTextBody)).AddParagraph
            Para1.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table4(i, 1), WTextBody).AddParagraph.AppendText(sprSalAllowance_Sheet1.Cells(iCnt1, 0).Text).ApplyCharacterFormat(Character_Format)
            CType(Table4(i, 2), WTextBody).AddParagraph.AppendText(sprSalAllowance_Sheet1.Cells(iCnt1, 1).Text).ApplyCharacterFormat(Character_Format)
            CType(Table4(i, 3), WTextBody).AddParagraph.AppendText(sprSalAllowance_Sheet1.Cells(iCnt1, 2).Text).ApplyCharacterFormat(Character_Format)
        Next

        Bmk_Nav.MoveToBookmark("SalDed16")
        ' Total of the three salary deduction boxes, summed through Val as for gross salary, so
        ' blanks count as 0. The first box is then shown at SalStdDed, and the other two at SalEW
        ' and SalPT.
        Bmk_Nav.InsertText(Val(Me.txtSal16iaDed.Text) + Val(Me.txtSal16iiDed.Text) + Val(Me.txtSal16iiiDed.Text)).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("SalStdDed")
        Bmk_Nav.InsertText(Me.txtSal16iaDed.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("incomeundercontry89N")
        ' The two country-wise 89A amounts are copied as typed, between the standard-deduction
        ' line and the other two deduction lines.
        Bmk_Nav.InsertText(Me.txtSalNotified89A.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Incomeothercounty89A")
        Bmk_Nav.InsertText(Me.txtSalOthNotified89A.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("SalEW")
        Bmk_Nav.InsertText(Me.txtSal16iiDed.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("SalPT")
        Bmk_Nav.InsertText(Me.txtSal16iiiDed.Text).ApplyCharacterFormat(Character_Format)

        ''HOUSE PROPERTY --------PART B -- 2  --  1.Income From House property
        Bmk_Nav.MoveToBookmark("PartB2")
        ' PartB2 takes the salary income total box, not the net figure written at SalNet.
        Bmk_Nav.InsertText(Me.txtSalIncome.Text).ApplyCharacterFormat(Character_Format)


        ' House type is chosen by list position. With no selection (index -1), none of the three
        ' boxes is ticked.
        If cboHPType.SelectedIndex = 1 Then 'self occupied
            Bmk_Nav.MoveToBookmark("chkSelfOccupied")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf cboHPType.SelectedIndex = 0 Then  ' Let out
            Bmk_Nav.MoveToBookmark("chkLetOut")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)
        ElseIf cboHPType.SelectedIndex = 2 Then
            Bmk_Nav.MoveToBookmark("chkDeemedLetOut")
            Bmk_Nav.InsertText("√").ApplyCharacterFormat(Character_Format)

        End If

        Bmk_Nav.MoveToBookmark("HPGross")
        ' House property figures are copied box by box. Annual value, the 30 percent amount and
        ' interest are not recomputed from rent and municipal tax here.
        Bmk_Nav.InsertText(Me.txtHPRent.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("HPLocal")
        Bmk_Nav.InsertText(Me.txtHPMuncipal.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("HPAnnual")
        Bmk_Nav.InsertText(Me.txtHPAnnu.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("HP30")
        Bmk_Nav.InsertText(Me.txtHP30.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("HPInterest")
        Bmk_Nav.InsertText(Me.txtHpInterest.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("HPArrears")
        ' Arrears and unrealised rent come from one box and go to one bookmark.
        Bmk_Nav.InsertText(Me.txtHPUnrealiseRent.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartB3")
        ' The house property income total is copied from its own box.
        Bmk_Nav.InsertText(Me.txtHouseIncome.Text).ApplyCharacterFormat(Character_Format)

        ' The other-sources table (index 6) uses a different row rule. It relies on the template
        ' already holding one empty data row at row 1, so a row is appended on every pass except
        ' the last. For 3 grid rows, passes 0 and 1 append, pass 2 does not, and table rows 1, 2
        ' and 3 receive the data.
        For iCnt1 = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            i = iCnt1 + 1
            Dim Table37 As IWTable = document.Sections(0).Tables(6)

            ' Because the template row covers the first entry, skipping the append on the last
            ' pass leaves exactly as many data rows as the grid has.
            If iCnt1 < sprOS_Sheet1.NonEmptyRowCount - 1 Then
                Table37.AddRow(True, True)
            End If
            Dim Para1 As IWParagraph = (CType(Table37(i, 0), WTextBody)).AddParagraph
            Para1.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)

            ' Grid columns 0 to 2 fill table columns 1 to 3, after the serial number in column 0.
            CType(Table37(i, 1), WTextBody).AddParagraph.AppendText(sprOS_Sheet1.Cells(iCnt1, 0).Text).ApplyCharacterFormat(Character_Format)
            CType(Table37(i, 2), WTextBody).AddParagraph.AppendText(sprOS_Sheet1.Cells(iCnt1, 1).Text).ApplyCharacterFormat(Character_Format)
            CType(Table37(i, 3), WTextBody).AddParagraph.AppendText(sprOS_Sheet1.Cells(iCnt1, 2).Text).ApplyCharacterFormat(Character_Format)

        Next


        Bmk_Nav.MoveToBookmark("PartB4")
        ' Other-sources income, its 57(iia) deduction and its 89A amount are copied as typed.
        Bmk_Nav.InsertText(Me.txtOtherIncom.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Ded57iia")
        Bmk_Nav.InsertText(Me.txtDed57iia.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Ded89Aiia")
        Bmk_Nav.InsertText(Me.txtIncreliefus89AOS.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartB5")
        ' Gross total income is copied from its box and is not summed from the heads written
        ' above.
        Bmk_Nav.InsertText(Me.txtGrossTotalIncome.Text).ApplyCharacterFormat(Character_Format)

        ''Part C -- Deduction under Ch VI A
        For iCnt1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Rows with an empty section code are skipped. The code in column 0 picks the
            ' bookmark, and the amount is read from column 2 through Val; column 1 is not used
            ' here. A cell holding 150000 inserts 150000.
            If sprDeduction_Sheet1.Cells(iCnt1, 0).Text <> "" Then
                Dim strPartC As String = ""
                ' Only the listed codes have a bookmark, and the match is on exact text. For
                ' example, 80CCDEmployeeOrSE goes to PartC80CCD1 and 80CCDEmployer goes to
                ' PartC80CCD2.
                Select Case sprDeduction_Sheet1.Cells(iCnt1, 0).Text
                    Case "80C"
                        strPartC = "PartC80C"
                    Case "80CCC"
                        strPartC = "PartC80CCC"
                    Case "80CCDEmployeeOrSE"
                        strPartC = "PartC80CCD1"
                    Case "80CCDEmployer"
                        strPartC = "PartC80CCD2"
                    Case "80CCD1B"
                        strPartC = "PartC80CCD1B"
                    Case "80D"
                        strPartC = "PartC80D"
                    Case "80CCG"
                        strPartC = "PartC80CCG"
                    Case "80DD"
                        strPartC = "PartC80DD"
                    Case "80DDB"
                        strPartC = "PartC80DDB"
                    Case "80E"
                        strPartC = "PartC80E"
                    Case "80EE"
                        strPartC = "PartC80EE"
                    Case "80G"
                        strPartC = "PartC80G"
                    Case "80GG"
                        strPartC = "PartC80GG"
                    Case "80GGC"
                        strPartC = "PartC80GGC"
                    Case "80TTB"
                        strPartC = "PartC80TTB"
                    Case "80TTA"
                        strPartC = "PartC80TTA"
                    Case "80U"
                        strPartC = "PartC80U"
                    Case "80EEA"
                        strPartC = "PartC80EEA"
                    Case "80EEB"
                        strPartC = "PartC80EEB"
                End Select
                ' A section code that appears in two grid rows moves to the same bookmark twice.
                ' Both amounts are then inserted there one after the other, not added together.
                Bmk_Nav.MoveToBookmark(strPartC)
                Bmk_Nav.InsertText(Val(sprDeduction_Sheet1.Cells(iCnt1, 2).Value)).ApplyCharacterFormat(Character_Format)
            End If
        Next

        Bmk_Nav.MoveToBookmark("PartCTotalDeduction")
        ' The total deduction and total income are copied from their boxes, not summed from the
        ' Part C amounts written above.
        Bmk_Nav.InsertText(Me.txtTotalDeduction.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartCTotalIncome")
        Bmk_Nav.InsertText(Me.txtTotalIncome.Text).ApplyCharacterFormat(Character_Format)

        ''PART D
        Bmk_Nav.MoveToBookmark("PartD1")
        ' Part D lines are written in order from D1 to D19, each copied as typed from its own box.
        Bmk_Nav.InsertText(Me.txtTaxPayableIncome.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD2")
        Bmk_Nav.InsertText(Me.txt87A.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD3")
        Bmk_Nav.InsertText(Me.txtTaxPayableAfterRebate.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD4")
        Bmk_Nav.InsertText(Me.txtEducationCess.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD5")
        Bmk_Nav.InsertText(Me.txtTaxPlusSCEduCess.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD6")
        Bmk_Nav.InsertText(Me.txtRelief89.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD7")
        Bmk_Nav.InsertText(Me.txtBalanceTaxPayable.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD8")
        Bmk_Nav.InsertText(Me.txtInterest234A.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD9")
        Bmk_Nav.InsertText(Me.txtInterest234B.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD10")
        Bmk_Nav.InsertText(Me.txtInterest234C.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("Fee234F")
        ' The 234F fee uses its own bookmark name, between PartD10 and PartD12.
        Bmk_Nav.InsertText(Me.txtInterest234F.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD12")
        Bmk_Nav.InsertText(Me.txtTotTxplsIntrst.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD13")
        Bmk_Nav.InsertText(Me.txtAdvTaxPaid.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD14")
        Bmk_Nav.InsertText(Me.txtSATaxPaid.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD15")
        Bmk_Nav.InsertText(Me.txtTDSPaid.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD16")
        Bmk_Nav.InsertText(Me.txtTCSPaid.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD17")
        ' Total tax paid comes from its box and is not summed from the advance tax,
        ' self-assessment tax, TDS and TCS figures above.
        Bmk_Nav.InsertText(Me.txtTotalTaxPaid.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD18")
        Bmk_Nav.InsertText(Me.txtTaxPayable.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD19")
        ' The amount payable and the refund are both written whatever their values; nothing here
        ' decides which of the two applies.
        Bmk_Nav.InsertText(Me.txtRefund.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("PartD20")
        ' PartD20 is the only Part D value passed through Val. An empty box prints 0 rather than
        ' nothing, and any characters after the leading number are dropped.
        Bmk_Nav.InsertText(Val(Me.txtExemptOth.Text)).ApplyCharacterFormat(Character_Format)


        ' Cnt1 holds the table row being written in each loop below. Every table loop recomputes
        ' it from its grid row index on each pass, so the resets to 0 between loops do not affect
        ' the rows written.
        Dim Cnt1 As Integer
        Cnt1 = 0
        ' The business asset table (index 12) is filled from row 2, leaving rows 0 and 1 as in the
        ' template. It writes columns 1 to 5 and leaves column 0 alone. Like the other-sources
        ' table, it appends on every pass but the last, relying on an empty data row already at
        ' row 2.
        If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
            For iCnt1 = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
                Cnt1 = iCnt1 + 2
                Dim Table45 As IWTable = document.Sections(0).Tables(12)
                If iCnt1 < sprSchBA_Sheet1.NonEmptyRowCount - 1 Then
                    Table45.AddRow(True, True)
                End If
                CType(Table45(Cnt1, 1), WTextBody).AddParagraph.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)
                CType(Table45(Cnt1, 2), WTextBody).AddParagraph.AppendText(sprSchBA_Sheet1.Cells(iCnt1, 0).Text).ApplyCharacterFormat(Character_Format)
                CType(Table45(Cnt1, 3), WTextBody).AddParagraph.AppendText(sprSchBA_Sheet1.Cells(iCnt1, 1).Text).ApplyCharacterFormat(Character_Format)
                CType(Table45(Cnt1, 4), WTextBody).AddParagraph.AppendText(sprSchBA_Sheet1.Cells(iCnt1, 2).Text).ApplyCharacterFormat(Character_Format)

                ' Column 5 gets a tick only when grid column 3 reads exactly Yes; otherwise that
                ' cell stays empty.
                If sprSchBA_Sheet1.Cells(iCnt1, 3).Text = "Yes" Then
                    CType(Table45(Cnt1, 5), WTextBody).AddParagraph.AppendText("√").ApplyCharacterFormat(Character_Format)
                End If
            Next
        End If

        Bmk_Nav.MoveToBookmark("VerFullName")
        ' Verification details come from their own boxes. The PAN written at the PAN bookmark is
        ' txtVerificationPAN, not txtPAN, so the two can differ in the output.
        Bmk_Nav.InsertText(Me.txtFullName.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("VerFatherName")
        Bmk_Nav.InsertText(Me.txtFatherName.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("PAN")
        Bmk_Nav.InsertText(Me.txtVerificationPAN.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("VerPlace")
        Bmk_Nav.InsertText(Me.txtFormPlace.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("VerDate")
        Bmk_Nav.InsertText(Me.mskFormDate.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("Capacity")
        ' Capacity is the combo's displayed text, and the date is the masked box's text.
        Bmk_Nav.InsertText(Me.cboCapacity.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("TRPName")
        ' Return-preparer name, amount and identification number are copied as typed, and are
        ' written even when blank.
        Bmk_Nav.InsertText(Me.txtNameOfTRP.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("TRPAmount")
        Bmk_Nav.InsertText(Me.txtTRPAmount.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("TRPNo")
        Bmk_Nav.InsertText(Me.txtTRPIDNo.Text).ApplyCharacterFormat(Character_Format)

        'Schedule Business Profession

        Cnt1 = 0
        ' Separate write positions for the 44AD, 44ADA and 44AE tables, each starting at row 1. A
        ' position moves forward only when a grid row of its own kind is written, so one
        ' nature-of-business grid is split across three tables.
        Dim j As Int16 = 1
        Dim K As Int16 = 1
        Dim L As Int16 = 1

        If sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 Then

            For iCnt1 = 0 To sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1

                ' Column 3 picks the table by exact text. The first match fills the template's
                ' existing row 1, and each later match appends a row first. The serial number is
                ' the grid row number, not the position in this table: if grid rows 1 and 3 are
                ' 44AD, they appear as serials 1 and 3 in table rows 1 and 2.
                If sprNatureOfBusiness_Sheet1.Cells(iCnt1, 3).Text = "44AD" Then
                    Cnt1 = iCnt1 + 2
                    Dim Table407 As IWTable = document.Sections(0).Tables(14)

                    If j > 1 Then
                        Table407.AddRow(True, True)
                    End If
                    CType(Table407(j, 0), WTextBody).AddParagraph.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)

                    ' Grid columns 1 and 0 are written in swapped order into table columns 1 and
                    ' 2; grid column 2 goes to table column 3.
                    CType(Table407(j, 1), WTextBody).AddParagraph.AppendText(sprNatureOfBusiness_Sheet1.Cells(iCnt1, 1).Text).ApplyCharacterFormat(Character_Format)
                    CType(Table407(j, 2), WTextBody).AddParagraph.AppendText(sprNatureOfBusiness_Sheet1.Cells(iCnt1, 0).Text).ApplyCharacterFormat(Character_Format)
                    CType(Table407(j, 3), WTextBody).AddParagraph.AppendText(sprNatureOfBusiness_Sheet1.Cells(iCnt1, 2).Text).ApplyCharacterFormat(Character_Format)

                    j = j + 1

                End If

            Next

        End If

        ''44ADA
        If sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 Then
            For iCnt1 = 0 To sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1

                ' The 44ADA rows go to table 16, using counter K under the same first-match and
                ' serial rules as 44AD.
                If sprNatureOfBusiness_Sheet1.Cells(iCnt1, 3).Text = "44ADA" Then
                    Dim Table408 As IWTable = document.Sections(0).Tables(16)

                    If K > 1 Then
                        Table408.AddRow(True, True)
                    End If
                    CType(Table408(K, 0), WTextBody).AddParagraph.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)

                    CType(Table408(K, 1), WTextBody).AddParagraph.AppendText(sprNatureOfBusiness_Sheet1.Cells(iCnt1, 1).Text).ApplyCharacterFormat(Character_Format)
                    CType(Table408(K, 2), WTextBody).AddParagraph.AppendText(sprNatureOfBusiness_Sheet1.Cells(iCnt1, 0).Text).ApplyCharacterFormat(Character_Format)
                    CType(Table408(K, 3), WTextBody).AddParagraph.AppendText(sprNatureOfBusiness_Sheet1.Cells(iCnt1, 2).Text).ApplyCharacterFormat(Character_Format)

                    K = K + 1

                End If

            Next
        End If

        If sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 Then
            For iCnt1 = 0 To sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1

                ' The 44AE rows go to table 18, using counter L. Cnt1 is also advanced here, but
                ' the next loop sets it afresh.
                If sprNatureOfBusiness_Sheet1.Cells(iCnt1, 3).Text = "44AE" Then

                    Dim Table407 As IWTable = document.Sections(0).Tables(18)

                    If L > 1 Then
                        Table407.AddRow(True, True)
                    End If
                    CType(Table407(L, 0), WTextBody).AddParagraph.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)

                    CType(Table407(L, 1), WTextBody).AddParagraph.AppendText(sprNatureOfBusiness_Sheet1.Cells(iCnt1, 1).Text).ApplyCharacterFormat(Character_Format)
                    CType(Table407(L, 2), WTextBody).AddParagraph.AppendText(sprNatureOfBusiness_Sheet1.Cells(iCnt1, 0).Text).ApplyCharacterFormat(Character_Format)
                    CType(Table407(L, 3), WTextBody).AddParagraph.AppendText(sprNatureOfBusiness_Sheet1.Cells(iCnt1, 2).Text).ApplyCharacterFormat(Character_Format)

                    Cnt1 = Cnt1 + 1
                    L = L + 1

                End If

            Next

        End If


        ' The goods-carriage grid goes to table 19 from row 2, appending on all passes but the
        ' last. Grid columns 1 and 0 are again swapped into table columns 1 and 2, and grid
        ' columns 2 to 4 fill table columns 3 to 5.
        For iCnt1 = 0 To spr44AE_Sheet1.NonEmptyRowCount - 1

            Cnt1 = iCnt1 + 2

            Dim Table408 As IWTable = document.Sections(0).Tables(19)
            If iCnt1 < spr44AE_Sheet1.NonEmptyRowCount - 1 Then
                Table408.AddRow(True, True)
            End If
            CType(Table408(Cnt1, 0), WTextBody).AddParagraph.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table408(Cnt1, 1), WTextBody).AddParagraph.AppendText(spr44AE_Sheet1.Cells(iCnt1, 1).Text).ApplyCharacterFormat(Character_Format)
            CType(Table408(Cnt1, 2), WTextBody).AddParagraph.AppendText(spr44AE_Sheet1.Cells(iCnt1, 0).Text).ApplyCharacterFormat(Character_Format)
            CType(Table408(Cnt1, 3), WTextBody).AddParagraph.AppendText(spr44AE_Sheet1.Cells(iCnt1, 2).Text).ApplyCharacterFormat(Character_Format)
            CType(Table408(Cnt1, 4), WTextBody).AddParagraph.AppendText(spr44AE_Sheet1.Cells(iCnt1, 3).Text).ApplyCharacterFormat(Character_Format)
            CType(Table408(Cnt1, 5), WTextBody).AddParagraph.AppendText(spr44AE_Sheet1.Cells(iCnt1, 4).Text).ApplyCharacterFormat(Character_Format)

        Next

        Bmk_Nav.MoveToBookmark("SchBPE1a")
        ' Schedule BP turnover, presumptive income and financial particulars are copied box by
        ' box. Each bookmark's number follows the schedule's item numbering rather than the order
        ' of the form's controls.
        Bmk_Nav.InsertText(Me.txtGTOaccount.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE1b")
        Bmk_Nav.InsertText(Me.txtGTOother.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE2a")
        Bmk_Nav.InsertText(Me.txtGTO6Per.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE2b")
        Bmk_Nav.InsertText(Me.txtGTO8Per.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE2c")
        Bmk_Nav.InsertText(Me.txtTotal44AD.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE3")
        Bmk_Nav.InsertText(Me.txtGTO44ADA.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE4")
        Bmk_Nav.InsertText(Me.txt44ADA.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE5")
        Bmk_Nav.InsertText(Me.txtPIncFrmHVehicles.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE6")
        Bmk_Nav.InsertText(Me.txtSalaryInterestPaid.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE7")
        Bmk_Nav.InsertText(Me.txtTotal44AE.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE8")
        ' The schedule total comes from its box and is not summed from the 44AD, 44ADA and 44AE
        ' totals written just above.
        Bmk_Nav.InsertText(Me.txtTotalBP.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE11")
        Bmk_Nav.InsertText(Me.txtFinPartner.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE12")
        Bmk_Nav.InsertText(Me.txtFinSecured.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE13")
        Bmk_Nav.InsertText(Me.txtFinUnsecured.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE14")
        Bmk_Nav.InsertText(Me.txtFinAdvance.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE15")
        Bmk_Nav.InsertText(Me.txtFinSundryCre.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE16")
        Bmk_Nav.InsertText(Me.txtFinLia.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE17")
        ' Total capital and total assets are copied as typed; they are not checked against the
        ' individual liability and asset lines.
        Bmk_Nav.InsertText(Me.txtFinTotCapi.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE18")
        Bmk_Nav.InsertText(Me.txtFinFixed.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE19")
        Bmk_Nav.InsertText(Me.txtFinInventory.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE20")
        Bmk_Nav.InsertText(Me.txtFinDebtors.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE21")
        Bmk_Nav.InsertText(Me.txtFinBankBalance.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE22")
        Bmk_Nav.InsertText(Me.txtFinCash.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE23")
        Bmk_Nav.InsertText(Me.txtFinLoans.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE24")
        Bmk_Nav.InsertText(Me.txtFinOtherAsset.Text).ApplyCharacterFormat(Character_Format)
        Bmk_Nav.MoveToBookmark("SchBPE25")
        Bmk_Nav.InsertText(Me.txtFinTotAsset.Text).ApplyCharacterFormat(Character_Format)

        Cnt1 = 0

        'Schedule ES

        For iCnt1 = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1

            ' The exempt income table (index 10) is written from row 1 with the
            ' append-all-but-last rule, so the template's row 1 takes the first grid row.
            Cnt1 = iCnt1 + 1
            Dim Table40 As IWTable = document.Sections(0).Tables(10)
            If iCnt1 < sprExemptIncome_Sheet1.NonEmptyRowCount - 1 Then
                Table40.AddRow(True, True)
            End If
            CType(Table40(Cnt1, 0), WTextBody).AddParagraph.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table40(Cnt1, 1), WTextBody).AddParagraph.AppendText(sprExemptIncome_Sheet1.Cells(iCnt1, 0).Text).ApplyCharacterFormat(Character_Format)
            CType(Table40(Cnt1, 2), WTextBody).AddParagraph.AppendText(sprExemptIncome_Sheet1.Cells(iCnt1, 1).Text).ApplyCharacterFormat(Character_Format)
            CType(Table40(Cnt1, 3), WTextBody).AddParagraph.AppendText(sprExemptIncome_Sheet1.Cells(iCnt1, 2).Text).ApplyCharacterFormat(Character_Format)
        Next

        Cnt1 = 0

        'Schedule IT

        For iCnt1 = 0 To sprTaxPayment_Sheet1.NonEmptyRowCount - 1

            ' The tax payment table (index 34) starts at row 3, leaving rows 0 to 2 as in the
            ' template. Grid column 0 is not copied; columns 1 to 4 fill table columns 1 to 4.
            Cnt1 = iCnt1 + 3
            Dim Table49 As IWTable = document.Sections(0).Tables(34)

            If iCnt1 < sprTaxPayment_Sheet1.NonEmptyRowCount - 1 Then
                Table49.AddRow(True, True)
            End If

            CType(Table49(Cnt1, 0), WTextBody).AddParagraph.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table49(Cnt1, 1), WTextBody).AddParagraph.AppendText(sprTaxPayment_Sheet1.Cells(iCnt1, 1).Text).ApplyCharacterFormat(Character_Format)
            CType(Table49(Cnt1, 2), WTextBody).AddParagraph.AppendText(sprTaxPayment_Sheet1.Cells(iCnt1, 2).Text).ApplyCharacterFormat(Character_Format)
            CType(Table49(Cnt1, 3), WTextBody).AddParagraph.AppendText(sprTaxPayment_Sheet1.Cells(iCnt1, 3).Text).ApplyCharacterFormat(Character_Format)
            CType(Table49(Cnt1, 4), WTextBody).AddParagraph.AppendText(sprTaxPayment_Sheet1.Cells(iCnt1, 4).Text).ApplyCharacterFormat(Character_Format)


        Next

        For iCnt1 = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1

            ' The TCS table (index 35) also starts at row 3. Grid columns 0 to 5 fill table
            ' columns 1 to 6.
            Cnt1 = iCnt1 + 3
            Dim Table50 As IWTable = document.Sections(0).Tables(35)

            If iCnt1 < sprTCS_Sheet1.NonEmptyRowCount - 1 Then
                Table50.AddRow(True, True)
            End If

            CType(Table50(Cnt1, 0), WTextBody).AddParagraph.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table50(Cnt1, 1), WTextBody).AddParagraph.AppendText(sprTCS_Sheet1.Cells(iCnt1, 0).Text).ApplyCharacterFormat(Character_Format)
            CType(Table50(Cnt1, 2), WTextBody).AddParagraph.AppendText(sprTCS_Sheet1.Cells(iCnt1, 1).Text).ApplyCharacterFormat(Character_Format)
            CType(Table50(Cnt1, 3), WTextBody).AddParagraph.AppendText(sprTCS_Sheet1.Cells(iCnt1, 2).Text).ApplyCharacterFormat(Character_Format)
            CType(Table50(Cnt1, 4), WTextBody).AddParagraph.AppendText(sprTCS_Sheet1.Cells(iCnt1, 3).Text).ApplyCharacterFormat(Character_Format)
            CType(Table50(Cnt1, 5), WTextBody).AddParagraph.AppendText(sprTCS_Sheet1.Cells(iCnt1, 4).Text).ApplyCharacterFormat(Character_Format)
            CType(Table50(Cnt1, 6), WTextBody).AddParagraph.AppendText(sprTCS_Sheet1.Cells(iCnt1, 5).Text).ApplyCharacterFormat(Character_Format)

        Next

        For iCnt1 = 0 To sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1

            ' The salary TDS table (index 36) starts at row 3. Grid columns 0 to 3 fill table
            ' columns 1 to 4.
            Cnt1 = iCnt1 + 3
            Dim Table41 As IWTable = document.Sections(0).Tables(36)

            If iCnt1 < sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1 Then
                Table41.AddRow(True, True)
            End If

            CType(Table41(Cnt1, 0), WTextBody).AddParagraph.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table41(Cnt1, 1), WTextBody).AddParagraph.AppendText(sprTDSOnSalary_Sheet1.Cells(iCnt1, 0).Text).ApplyCharacterFormat(Character_Format)
            CType(Table41(Cnt1, 2), WTextBody).AddParagraph.AppendText(sprTDSOnSalary_Sheet1.Cells(iCnt1, 1).Text).ApplyCharacterFormat(Character_Format)
            CType(Table41(Cnt1, 3), WTextBody).AddParagraph.AppendText(sprTDSOnSalary_Sheet1.Cells(iCnt1, 2).Text).ApplyCharacterFormat(Character_Format)
            CType(Table41(Cnt1, 4), WTextBody).AddParagraph.AppendText(sprTDSOnSalary_Sheet1.Cells(iCnt1, 3).Text).ApplyCharacterFormat(Character_Format)

        Next


        For iCnt1 = 0 To sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1

            ' The non-salary TDS table (index 37) starts one row lower, at row 4. Grid columns 0
            ' to 7 fill table columns 1 to 8.
            Cnt1 = iCnt1 + 4
            Dim Table42 As IWTable = document.Sections(0).Tables(37)

            If iCnt1 < sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1 Then
                Table42.AddRow(True, True)
            End If

            CType(Table42(Cnt1, 0), WTextBody).AddParagraph.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table42(Cnt1, 1), WTextBody).AddParagraph.AppendText(sprTDSOnOthThanSal_Sheet1.Cells(iCnt1, 0).Text).ApplyCharacterFormat(Character_Format)
            CType(Table42(Cnt1, 2), WTextBody).AddParagraph.AppendText(sprTDSOnOthThanSal_Sheet1.Cells(iCnt1, 1).Text).ApplyCharacterFormat(Character_Format)
            CType(Table42(Cnt1, 3), WTextBody).AddParagraph.AppendText(sprTDSOnOthThanSal_Sheet1.Cells(iCnt1, 2).Text).ApplyCharacterFormat(Character_Format)
            CType(Table42(Cnt1, 4), WTextBody).AddParagraph.AppendText(sprTDSOnOthThanSal_Sheet1.Cells(iCnt1, 3).Text).ApplyCharacterFormat(Character_Format)
            CType(Table42(Cnt1, 5), WTextBody).AddParagraph.AppendText(sprTDSOnOthThanSal_Sheet1.Cells(iCnt1, 4).Text).ApplyCharacterFormat(Character_Format)
            CType(Table42(Cnt1, 6), WTextBody).AddParagraph.AppendText(sprTDSOnOthThanSal_Sheet1.Cells(iCnt1, 5).Text).ApplyCharacterFormat(Character_Format)
            CType(Table42(Cnt1, 7), WTextBody).AddParagraph.AppendText(sprTDSOnOthThanSal_Sheet1.Cells(iCnt1, 6).Text).ApplyCharacterFormat(Character_Format)
            CType(Table42(Cnt1, 8), WTextBody).AddParagraph.AppendText(sprTDSOnOthThanSal_Sheet1.Cells(iCnt1, 7).Text).ApplyCharacterFormat(Character_Format)
        Next

        For iCnt1 = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1

            ' This table (index 38) also starts at row 4, but grid column 1 is skipped: cell 0
            ' fills table column 1, and cells 2 to 8 fill table columns 2 to 8.
            Cnt1 = iCnt1 + 4
            Dim Table43 As IWTable = document.Sections(0).Tables(38)

            If iCnt1 < sprTDS26QC_Sheet1.NonEmptyRowCount - 1 Then
                Table43.AddRow(True, True)
            End If

            CType(Table43(Cnt1, 0), WTextBody).AddParagraph.AppendText((iCnt1 + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table43(Cnt1, 1), WTextBody).AddParagraph.AppendText(sprTDS26QC_Sheet1.Cells(iCnt1, 0).Text).ApplyCharacterFormat(Character_Format)
            CType(Table43(Cnt1, 2), WTextBody).AddParagraph.AppendText(sprTDS26QC_Sheet1.Cells(iCnt1, 2).Text).ApplyCharacterFormat(Character_Format)
            CType(Table43(Cnt1, 3), WTextBody).AddParagraph.AppendText(sprTDS26QC_Sheet1.Cells(iCnt1, 3).Text).ApplyCharacterFormat(Character_Format)
            CType(Table43(Cnt1, 4), WTextBody).AddParagraph.AppendText(sprTDS26QC_Sheet1.Cells(iCnt1, 4).Text).ApplyCharacterFormat(Character_Format)
            CType(Table43(Cnt1, 5), WTextBody).AddParagraph.AppendText(sprTDS26QC_Sheet1.Cells(iCnt1, 5).Text).ApplyCharacterFormat(Character_Format)
            CType(Table43(Cnt1, 6), WTextBody).AddParagraph.AppendText(sprTDS26QC_Sheet1.Cells(iCnt1, 6).Text).ApplyCharacterFormat(Character_Format)
            CType(Table43(Cnt1, 7), WTextBody).AddParagraph.AppendText(sprTDS26QC_Sheet1.Cells(iCnt1, 7).Text).ApplyCharacterFormat(Character_Format)
            CType(Table43(Cnt1, 8), WTextBody).AddParagraph.AppendText(sprTDS26QC_Sheet1.Cells(iCnt1, 8).Text).ApplyCharacterFormat(Character_Format)

        Next

        'Last page GST
        Cnt1 = 0
        ' The GST loop reuses i, the Int16 declared for the earlier tables, as its counter. Table
        ' 21 is filled from row 2 with the append-all-but-last rule, and grid columns 0 and 1 fill
        ' table columns 1 and 2.
        For i = 0 To sprGST_Sheet1.NonEmptyRowCount - 1

            Cnt1 = i + 2
            Dim Table31 As IWTable = document.Sections(0).Tables(21)

            If i < sprGST_Sheet1.NonEmptyRowCount - 1 Then
                Table31.AddRow(True, True)
            End If
            CType(Table31(Cnt1, 0), WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table31(Cnt1, 1), WTextBody).AddParagraph.AppendText(sprGST_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(Character_Format)
            CType(Table31(Cnt1, 2), WTextBody).AddParagraph.AppendText(sprGST_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(Character_Format)

        Next

        Cnt1 = 0
        ' The four donation tables (indexes 25, 27, 29 and 31) share one layout. Data starts at
        ' row 3. The first five grid cells are joined with two spaces into table column 1 as one
        ' text, so cells X, Y, empty, Z, W give "X  Y    Z  W". Grid cells 5 to 9 fill table
        ' columns 2 to 6.
        For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1

            Cnt1 = i + 3
            Dim Table35 As IWTable = document.Sections(0).Tables(25)

            If i < spr80GA_Sheet1.NonEmptyRowCount - 1 Then
                Table35.AddRow(True, True)
            End If
            CType(Table35(Cnt1, 0), WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table35(Cnt1, 1), WTextBody).AddParagraph.AppendText(spr80GA_Sheet1.Cells(i, 0).Text + "  " + spr80GA_Sheet1.Cells(i, 1).Text + "  " + spr80GA_Sheet1.Cells(i, 2).Text + "  " + spr80GA_Sheet1.Cells(i, 3).Text + "  " + spr80GA_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(Character_Format)
            CType(Table35(Cnt1, 2), WTextBody).AddParagraph.AppendText(spr80GA_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(Character_Format)
            CType(Table35(Cnt1, 3), WTextBody).AddParagraph.AppendText(spr80GA_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(Character_Format)
            CType(Table35(Cnt1, 4), WTextBody).AddParagraph.AppendText(spr80GA_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(Character_Format)
            CType(Table35(Cnt1, 5), WTextBody).AddParagraph.AppendText(spr80GA_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(Character_Format)
            CType(Table35(Cnt1, 6), WTextBody).AddParagraph.AppendText(spr80GA_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(Character_Format)

        Next

        ' Each donation table is followed by its four totals, taken from text boxes rather than
        ' added up from the grid rows.
        Bmk_Nav.MoveToBookmark("totCash80A")
        Bmk_Nav.InsertText(Me.txtCashDonationA.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("totOther80A")
        Bmk_Nav.InsertText(Me.txtOthDonationA.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("totDonation80A")
        Bmk_Nav.InsertText(Me.txtAmtDonationA.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("totEligible80A")
        Bmk_Nav.InsertText(Me.txtELgAmtDonationA.Text).ApplyCharacterFormat(Character_Format)

        Cnt1 = 0
        ' Second donation category, table 27, with the same layout and row rule as table 25.
        For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1

            Cnt1 = i + 3
            Dim Table36 As IWTable = document.Sections(0).Tables(27)

            If i < spr80GB_Sheet1.NonEmptyRowCount - 1 Then
                Table36.AddRow(True, True)
            End If
            CType(Table36(Cnt1, 0), WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table36(Cnt1, 1), WTextBody).AddParagraph.AppendText(spr80GB_Sheet1.Cells(i, 0).Text + "  " + spr80GB_Sheet1.Cells(i, 1).Text + "  " + spr80GB_Sheet1.Cells(i, 2).Text + "  " + spr80GB_Sheet1.Cells(i, 3).Text + "  " + spr80GB_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(Character_Format)
            CType(Table36(Cnt1, 2), WTextBody).AddParagraph.AppendText(spr80GB_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(Character_Format)
            CType(Table36(Cnt1, 3), WTextBody).AddParagraph.AppendText(spr80GB_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(Character_Format)
            CType(Table36(Cnt1, 4), WTextBody).AddParagraph.AppendText(spr80GB_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(Character_Format)
            CType(Table36(Cnt1, 5), WTextBody).AddParagraph.AppendText(spr80GB_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(Character_Format)
            CType(Table36(Cnt1, 6), WTextBody).AddParagraph.AppendText(spr80GB_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(Character_Format)

        Next

        Bmk_Nav.MoveToBookmark("totCash80B")
        Bmk_Nav.InsertText(Me.txtCashDonationB.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("totOther80B")
        Bmk_Nav.InsertText(Me.txtOthDonationB.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("totDonation80B")
        Bmk_Nav.InsertText(Me.txtAmtDonationB.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("totEligible80B")
        Bmk_Nav.InsertText(Me.txtELgAmtDonationB.Text).ApplyCharacterFormat(Character_Format)

        Cnt1 = 0
        ' Third donation category, table 29, same layout.
        For i = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1

            Cnt1 = i + 3
            Dim Table38 As IWTable = document.Sections(0).Tables(29)

            If i < spr80GC_Sheet1.NonEmptyRowCount - 1 Then
                Table38.AddRow(True, True)
            End If
            CType(Table38(Cnt1, 0), WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table38(Cnt1, 1), WTextBody).AddParagraph.AppendText(spr80GC_Sheet1.Cells(i, 0).Text + "  " + spr80GC_Sheet1.Cells(i, 1).Text + "  " + spr80GC_Sheet1.Cells(i, 2).Text + "  " + spr80GC_Sheet1.Cells(i, 3).Text + "  " + spr80GC_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(Character_Format)
            CType(Table38(Cnt1, 2), WTextBody).AddParagraph.AppendText(spr80GC_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(Character_Format)
            CType(Table38(Cnt1, 3), WTextBody).AddParagraph.AppendText(spr80GC_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(Character_Format)
            CType(Table38(Cnt1, 4), WTextBody).AddParagraph.AppendText(spr80GC_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(Character_Format)
            CType(Table38(Cnt1, 5), WTextBody).AddParagraph.AppendText(spr80GC_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(Character_Format)
            CType(Table38(Cnt1, 6), WTextBody).AddParagraph.AppendText(spr80GC_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(Character_Format)

        Next

        Bmk_Nav.MoveToBookmark("totCash80C")
        Bmk_Nav.InsertText(Me.txtCashDonationC.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("totOther80C")
        Bmk_Nav.InsertText(Me.txtOthDonationC.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("totDonation80C")
        Bmk_Nav.InsertText(Me.txtAmtDonationC.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("totEligible80C")
        Bmk_Nav.InsertText(Me.txtELgAmtDonationC.Text).ApplyCharacterFormat(Character_Format)

        Cnt1 = 0
        ' Fourth donation category, table 31, same layout.
        For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1

            Cnt1 = i + 3
            Dim Table39 As IWTable = document.Sections(0).Tables(31)

            If i < spr80GD_Sheet1.NonEmptyRowCount - 1 Then
                Table39.AddRow(True, True)
            End If
            CType(Table39(Cnt1, 0), WTextBody).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(Character_Format)
            CType(Table39(Cnt1, 1), WTextBody).AddParagraph.AppendText(spr80GD_Sheet1.Cells(i, 0).Text + "  " + spr80GD_Sheet1.Cells(i, 1).Text + "  " + spr80GD_Sheet1.Cells(i, 2).Text + "  " + spr80GD_Sheet1.Cells(i, 3).Text + "  " + spr80GD_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(Character_Format)
            CType(Table39(Cnt1, 2), WTextBody).AddParagraph.AppendText(spr80GD_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(Character_Format)
            CType(Table39(Cnt1, 3), WTextBody).AddParagraph.AppendText(spr80GD_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(Character_Format)
            CType(Table39(Cnt1, 4), WTextBody).AddParagraph.AppendText(spr80GD_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(Character_Format)
            CType(Table39(Cnt1, 5), WTextBody).AddParagraph.AppendText(spr80GD_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(Character_Format)
            CType(Table39(Cnt1, 6), WTextBody).AddParagraph.AppendText(spr80GD_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(Character_Format)

        Next

        Bmk_Nav.MoveToBookmark("totCash80D")
        ' The cash total for this category comes from txtCashDonationd, spelled with a lowercase d
        ' unlike its neighbours.
        Bmk_Nav.InsertText(Me.txtCashDonationd.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("totOther80D")
        Bmk_Nav.InsertText(Me.txtOthDonationD.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("totDonation80D")
        Bmk_Nav.InsertText(Me.txtAmtDonationD.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("totEligible80D")
        Bmk_Nav.InsertText(Me.txtELgAmtDonationD.Text).ApplyCharacterFormat(Character_Format)

        ' Overall 80G totals across the four categories, again copied from their boxes as entered.
        Bmk_Nav.MoveToBookmark("tot80GCash")
        Bmk_Nav.InsertText(Me.txtTotalCashDonat80G.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("tot80GOther")
        Bmk_Nav.InsertText(Me.txtTotalOthDonat80G.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("tot80GTot")
        Bmk_Nav.InsertText(Me.txtTotalDonat80G.Text).ApplyCharacterFormat(Character_Format)

        Bmk_Nav.MoveToBookmark("tot80GEligible")
        Bmk_Nav.InsertText(Me.txtTotEligibleDonat80G.Text).ApplyCharacterFormat(Character_Format)

        ' The output name is the PAN text followed directly by "ITR4 AY ", then strAY and .docx,
        ' inside ITRWord under the application folder. The same PAN and year always produce the
        ' same path.
        document.Save((Application.StartupPath + "\ITRWord\" & Me.txtPAN.Text + "ITR4 AY " + strAY.ToString + ".docx"))
        ' The same path is built again and handed to Process.Start, which opens the saved document
        ' with the program registered for its file type.
        System.Diagnostics.Process.Start((Application.StartupPath + "\ITRWord\" & Me.txtPAN.Text + "ITR4 AY " + strAY.ToString + ".docx"))
        ' The cursor is restored only after the launch call returns.
        Me.Cursor = Cursors.Default
    End Sub


End Class
