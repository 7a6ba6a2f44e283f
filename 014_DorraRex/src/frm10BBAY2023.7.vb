' Checks the Form 10BB entry screen for required and conditionally required values and lists every
' failure in the error grid. ValidateFile reads text boxes, combo boxes and several grid sheets in
' a fixed order. Each failed check writes one message into the next free row of sprError_Sheet1,
' so messages appear in the order the checks run. It returns a Boolean that is True when at least
' one message was written. Selecting tab index 9 runs the validation, and the import button clears
' the form before loading a chosen JSON file through ImportJson.
Imports Newtonsoft.Json
Imports System.Data.SQLite

Partial Public Class frm10BBAY2023
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each check is independent and none stops the run, so one call can list every problem at
    ''' once. The caller shows the grid rather than a message box. The result is True if any check
    ''' failed and False if all passed.
    ''' </summary>
    Private Function ValidateFile() As Boolean
        ' Clears the previous run's messages from column 0 downward before any check writes, so
        ' old messages do not stay mixed with new ones when fewer problems are found this time.
        sprError_Sheet1.ClearRange(0, 0, sprError_Sheet1.Rows.Count, sprError_Sheet1.ColumnCount - 1, True)

        ' msgflag starts False and is only ever set to True, never back. row is the index of the
        ' next free error row. Every failed check writes at row and then adds 1, so messages fill
        ' rows 0, 1, 2 and so on with no gaps.
        Dim msgflag As Boolean
        Dim row As Short = 0


        ' SelectedIndex -1 means nothing is chosen, and index 0 is rejected as well, so only an
        ' item from index 1 onward passes. Or evaluates both sides, which is harmless here.
        If cboform10bnewIorWe.SelectedIndex = -1 Or cboform10bnewIorWe.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(row, 0).Text = "Report from an accountant-Please Select an Option from the list In Form 10BB ."
            msgflag = True

            row = row + 1
        End If
        If txtform10bnewtextbook.Text = "" Then
            sprError_Sheet1.Cells(row, 0).Text = "Report from an accountant-Please enter the observation and qualification 1 In Form 10BB ."
            msgflag = True

            row = row + 1
        End If
        If txtform10bnewtextbook1.Text = "" Then
            sprError_Sheet1.Cells(row, 0).Text = "Report from an accountant-Please enter the observation and qualification 2 In Form 10BB ."
            msgflag = True

            row = row + 1
        End If
        If txtform10bnewverName.Text = "" Then
            sprError_Sheet1.Cells(row, 0).Text = "Report from an accountant-Please enter the Name Of trust Or institution In Form 10BB ."
            msgflag = True

            row = row + 1
        End If
        ' IsDate fails on empty text and on text that cannot be read as a date. The signing date
        ' at txtdate is checked only for being empty.
        If Not IsDate(txtform10bnewDate.Text) Then
            sprError_Sheet1.Cells(row, 0).Text = "Report from an accountant-Please enter Audit Date In Form 10BB."
            msgflag = True

            row = row + 1
        End If

        If cboname.Text = "" Then
            sprError_Sheet1.Cells(row, 0).Text = "Report from an accountant-select option (i) In the case of the balance sheet, of the state of affairs of the above named ."
            msgflag = True

            row = row + 1
        End If

        If Cboform10bnewCaName.Text = "" Then
            sprError_Sheet1.Cells(row, 0).Text = "Report from an accountant-Please enter the name Of the CA/ Signing partner Of the Firm."
            msgflag = True

            row = row + 1
        End If
        ' Only the length is tested, not the characters. For example, "12345" fails because it has
        ' 5 characters, while any 6 or more characters pass. Empty text already fails the length
        ' test, so the first condition adds nothing new.
        If txtform10bnewMemberShipNum.Text = "" Or txtform10bnewMemberShipNum.Text.Length < 6 Then
            sprError_Sheet1.Cells(row, 0).Text = "Report from an accountant-Please enter the 6 digit Membership No. Of CA/ Signing partner Of the Firm. e.x ARCA after that 6 digit Membership No."
            msgflag = True

            row = row + 1
        End If
        If txtform10bnewPlace.Text = "" Then
            sprError_Sheet1.Cells(row, 0).Text = "Report from an accountant-Please enter the place Of signing Of the report."
            msgflag = True

            row = row + 1
        End If
        If txtdate.Text = "" Then
            sprError_Sheet1.Cells(row, 0).Text = "Report from an accountant-Please enter the valid Date Of signing Of the report."
            msgflag = True

            row = row + 1
        End If


        If txtform10bnewPan.Text = "" Then
            sprError_Sheet1.Cells(row, 0).Text = "Basic details and legal nature-Please enter the PAN of the auditee ."
            msgflag = True

            row = row + 1
        End If
        If txtform10bnewauditeeName.Text = "" Then
            sprError_Sheet1.Cells(row, 0).Text = "Basic details and legal nature-Please enter the Name of the auditee"
            msgflag = True

            row = row + 1
        End If
        If cboAYBasic.Text = "" Then
            sprError_Sheet1.Cells(row, 0).Text = "Basic details and legal nature-Please Select the AY."
            msgflag = True

            row = row + 1
        End If
        ' The literal is the text of a date box whose day, month and year positions are all blank.
        ' A partly filled value such as "01/  /" does not match, so it passes this check. The
        ' message is written once even if both dates are blank.
        If txtFromdate.Text = "  /  /" Or txttodate.Text = "  /  /" Then
            sprError_Sheet1.Cells(row, 0).Text = "Basic details and legal nature-Please Select the Previous Year."
            msgflag = True

            row = row + 1
        End If
        ' Unlike the check on cboform10bnewIorWe, only index 0 fails here. A SelectedIndex of -1
        ' passes.
        If cboform10bnewAuditeeDropdown.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(row, 0).Text = "Basic details and legal nature-Please Select one Of the options of type of the auditee."
            msgflag = True

            row = row + 1
        End If
        If txtform10bnewauditeeAddress.Text = "" Then
            sprError_Sheet1.Cells(row, 0).Text = "Basic details and legal nature- Please fill the Registered Address of the auditee."
            msgflag = True

            row = row + 1
        End If

        ' The other address is required only when the combo text is exactly "Yes". With VB's
        ' default binary compare, "yes" or "YES" would not trigger the check.
        If cbootherAdd.Text = "Yes" And txtaddrLine1.Text = "" Then
            sprError_Sheet1.Cells(row, 0).Text = "Basic details and legal nature- if yes is selected in Other Address then fill the other Address of the auditee."
            msgflag = True

            row = row + 1
        End If
        ''Table 9(a)
        If sprManagement1_Sheet1.NonEmptyRowCount = 0 Then
            sprError_Sheet1.Cells(row, 0).Text = "Please enter at least One Row in the Table 9(a) in tab-Management.."
            msgflag = True

            row = row + 1
        End If

        ' Rows 0 through NonEmptyRowCount - 1 are checked column by column. Each message shows i +
        ' 1 so the user sees 1-based numbers. For example, a blank Name in the first row (i = 0)
        ' reports "row no.1".
        If sprManagement1_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprManagement1_Sheet1.NonEmptyRowCount - 1
                ' One grid row can add several messages, one for each blank required column,
                ' because every column test runs regardless of earlier failures.
                If sprManagement1_Sheet1.Cells(i, 0).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the Name in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement1_Sheet1.Cells(i, 1).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the Relation in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If

                ' Column 2 is required only when the relation text is exactly "10 - Others". Any
                ' other relation leaves column 2 optional.
                If sprManagement1_Sheet1.Cells(i, 1).Text = "10 - Others" And sprManagement1_Sheet1.Cells(i, 2).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the other in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If

                ' The comparison includes the trailing space in the item text, so only that exact
                ' string makes the percentage in column 3 required.
                If sprManagement1_Sheet1.Cells(i, 1).Text = "8 - Shareholders holding 5% or more of shareholding " And sprManagement1_Sheet1.Cells(i, 3).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the percentage of Shareholders in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If

                ' Columns 4 to 16 are required on every row, regardless of the relation chosen.
                If sprManagement1_Sheet1.Cells(i, 4).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please select Y/N  whether PAN and Aadhar is available in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If

                If sprManagement1_Sheet1.Cells(i, 5).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the ID code in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If

                If sprManagement1_Sheet1.Cells(i, 6).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the unique identification no. in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement1_Sheet1.Cells(i, 7).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter  Whether there is any change in relation during previous year of audit * in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                ' The change details in column 8 are required only when column 7 holds exactly
                ' "Y". A blank column 7 is already reported by the previous check.
                If sprManagement1_Sheet1.Cells(i, 7).Text = "Y" And sprManagement1_Sheet1.Cells(i, 8).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the specify changes in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If

                If sprManagement1_Sheet1.Cells(i, 9).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the  Country in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement1_Sheet1.Cells(i, 10).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the Flat / Door / Building in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement1_Sheet1.Cells(i, 11).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the  Road / Street / Block / Sector in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement1_Sheet1.Cells(i, 12).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the  PIN/ZIP Code in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement1_Sheet1.Cells(i, 13).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the Post Office  in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement1_Sheet1.Cells(i, 14).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the Area/ Locality in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement1_Sheet1.Cells(i, 15).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the District in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement1_Sheet1.Cells(i, 16).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the State in the Table 9(a) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If


            Next
        End If

        ''Table 9(b)
        If sprManagement2_Sheet1.NonEmptyRowCount > 0 Then
            ' Table 9(b) has no minimum row count, so an empty sheet adds no message. Only rows
            ' that are present are checked. Its columns follow the same pattern as Table 9(a) but
            ' start one position earlier.
            For i = 0 To sprManagement2_Sheet1.NonEmptyRowCount - 1
                If sprManagement2_Sheet1.Cells(i, 0).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the Name in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement2_Sheet1.Cells(i, 1).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please select Y/N  whether PAN and Aadhar is available in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If

                If sprManagement2_Sheet1.Cells(i, 2).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the ID code in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If

                If sprManagement2_Sheet1.Cells(i, 3).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the unique identification no. in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If

                If sprManagement2_Sheet1.Cells(i, 4).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the Non-individual person [as mentioned in row no 9(a)] in which beneficial ownership held in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement2_Sheet1.Cells(i, 5).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the Percentage of beneficial ownership in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement2_Sheet1.Cells(i, 6).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter  Whether there is any change in relation during previous year of audit * in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If

                ' Column 7 is required only when column 6 holds exactly "Y".
                If sprManagement2_Sheet1.Cells(i, 6).Text = "Y" And sprManagement2_Sheet1.Cells(i, 7).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the specify changes in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If


                If sprManagement2_Sheet1.Cells(i, 8).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the  Country in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement2_Sheet1.Cells(i, 9).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the Flat / Door / Building in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement2_Sheet1.Cells(i, 10).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the  Road / Street / Block / Sector in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement2_Sheet1.Cells(i, 11).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the  PIN/ZIP Code in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement2_Sheet1.Cells(i, 12).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the Post Office  in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement2_Sheet1.Cells(i, 13).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the Area/ Locality in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement2_Sheet1.Cells(i, 14).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the District in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If
                If sprManagement2_Sheet1.Cells(i, 15).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Please enter the State in the Table 9(b) at row no." & i + 1 & " in tab-Management."
                    msgflag = True

                    row = row + 1
                End If

            Next
        End If
        ''Persons referred to in Section 13(3)

        If SprSpecifyPers41_Sheet1.NonEmptyRowCount = 0 Then
            ' Only the presence of at least one row is checked here. The cells of that sheet are
            ' not tested one by one.
            sprError_Sheet1.Cells(row, 0).Text = "Persons referred to in 13(3)-Please fill the Details of specified person* as referred to in sub-section (3) of section 13)."
            msgflag = True

            row = row + 1
        End If

        ' The commencement date is required only when 10(i) is "Yes". In that case IsDate rejects
        ' both blank and unreadable text.
        If cbocom10i.Text = "Yes" And Not IsDate(mskDate10ii.Text) Then
            sprError_Sheet1.Cells(row, 0).Text = "commencement of activities-If yes in 10 (i) then enter date of commencement of activities."
            msgflag = True

            row = row + 1
        End If
        ' The application date follows the same rule, tied to 10(iii) instead of 10(i).
        If cbocom10iii.Text = "Yes" And Not IsDate(mskdate10iv.Text) Then
            sprError_Sheet1.Cells(row, 0).Text = "commencement of activities-(iv) If yes in 10(iii) then enter the date of application for registration or approval."
            msgflag = True

            row = row + 1
        End If

        ' A book-keeping address is required only when 11(ii) is "No". Only the flat field is
        ' tested as proof that an address was entered.
        If cbobook11ii.Text = "No" And txtbookflat.Text = "" Then
            sprError_Sheet1.Cells(row, 0).Text = "commencement of activities-If No in 11(ii) then provide the address details regarding any place other than the registered place where the books of account are maintained.Address of such place where the books are maintained."
            msgflag = True

            row = row + 1
        End If

        ' Val reads the leading numeric part of the text, and text with no leading number gives 0.
        ' For example, "1500" gives 1500, so at least one of the two TDS disallowance schedules
        ' must have a row. Blank text gives 0 and skips the check.
        If Val(txtAD23vii.Text) > 0 Then
            ' The message appears only when both schedules are empty. A row in either one
            ' satisfies it.
            If sprSchTDSdisallowA_Sheet1.NonEmptyRowCount = 0 And sprSchTDSdisallowB_Sheet1.NonEmptyRowCount = 0 Then
                sprError_Sheet1.Cells(row, 0).Text = "Schedule TDS disallowable-if an amount in 23(vii) is greater than 0 then either of said two schedules or both schedules shall be mandatory.."
                msgflag = True

                row = row + 1
            End If
        End If


        ' The 40A(3) schedule must have at least one row when 23(viii-A) is "Yes". Its cells are
        ' not tested here.
        If cbo23viiiA.Text = "Yes" And sprSch40A3_Sheet1.NonEmptyRowCount = 0 Then
            sprError_Sheet1.Cells(row, 0).Text = "Schedule 40A(3): -Schedules 40A(3) shall be mandatory if 'Yes' is selected in the pt 23(viii-A)"
            msgflag = True

            row = row + 1
        End If

        If cbo23viiiB.Text = "Yes" And sprSch40A3A_Sheet1.NonEmptyRowCount = 0 Then
            sprError_Sheet1.Cells(row, 0).Text = "Schedule 40A(3A): -Schedules 40A(3A) shall be mandatory if 'Yes' is selected in the pt 23(viii-B)"
            msgflag = True

            row = row + 1
        End If

        If cbo32.Text = "Yes" Then
            ' Because Or is used, the message appears if either schedule is empty. Answering "Yes"
            ' in field 32 therefore requires a row in both.
            If sprSchTDSTCS_Sheet1.NonEmptyRowCount = 0 Or sprStateTDSTCS_Sheet1.NonEmptyRowCount = 0 Then
                sprError_Sheet1.Cells(row, 0).Text = "Depreciation claim, TDS and TCS--If Yes is selected in Field No. 32, alteast one record shall be mandatory to be provided in (1). Schedule TDS/TCS (2). Schedule Statement of TDS or TCS"
                msgflag = True

                row = row + 1
            End If
        End If
        If sprStateTDSTCS_Sheet1.NonEmptyRowCount > 0 Then
            ' A row fails if any of columns 0, 1, 3, 4 or 5 is blank. Column 2 is not tested. Each
            ' bad row adds one message no matter how many cells are blank, and the message shows d
            ' + 1, so d = 2 reports "row no..3".
            For d As Short = 0 To sprStateTDSTCS_Sheet1.NonEmptyRowCount - 1
                If sprStateTDSTCS_Sheet1.Cells(d, 0).Text = "" Or sprStateTDSTCS_Sheet1.Cells(d, 1).Text = "" Or sprStateTDSTCS_Sheet1.Cells(d, 3).Text = "" Or sprStateTDSTCS_Sheet1.Cells(d, 4).Text = "" Or sprStateTDSTCS_Sheet1.Cells(d, 5).Text = "" Then
                    sprError_Sheet1.Cells(row, 0).Text = "Depreciation claim, TDS and TCS-- Please Check the Schedule Statement of TDS/TCS row no.." & CStr(d + 1).ToString
                    msgflag = True

                    row = row + 1
                End If
            Next
        End If
        ' The interest schedule must have at least one row when 32(C) is "Yes". Its cells are not
        ' tested here.
        If cbo32C.Text = "Yes" And sprSchInterestTDSTCS_Sheet1.NonEmptyRowCount = 0 Then
            sprError_Sheet1.Cells(row, 0).Text = "Depreciation claim, TDS and TCS--If Yes is selected in field no.32(C) Schedule Interest on TDS/TCS shall be mandatory."
            msgflag = True

            row = row + 1
        End If

        ' True means at least one message was written to the error grid. False means every check
        ' passed and the grid was left empty.
        Return msgflag

    End Function

    ''' <summary>
    ''' Selecting tab index 9 reruns the validation, so the error list always reflects the current
    ''' entries. The returned flag is ignored because the user reads the grid itself.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 9 Then
            ValidateFile()

        ElseIf TabControl1.SelectedIndex = 3 Then
            ' Selecting tab index 3 resizes sprError to the width of TabPage7 minus 20.
            sprError.Width = TabPage7.Width - 20
        End If


    End Sub

    ''' <summary>
    ''' Lets the user choose one JSON file, clears the current form and loads the file into it. The
    ''' success message is shown after ImportJson returns.
    ''' </summary>
    Private Sub btnImportjson_Click(sender As System.Object, e As System.EventArgs) Handles btnImportjson.Click

        Dim openFileDailog1 As New OpenFileDialog
        openFileDailog1.DefaultExt = ".json"
        ' The filter limits the dialog to files ending in .json. DefaultExt supplies that
        ' extension when the user types a name without one.
        openFileDailog1.Filter = "json File (*.json)|*.json"
        ' Cancelling returns before ClearDetails, so the current entries stay unchanged.
        If openFileDailog1.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        End If
        ' Clearing first stops values from the previous entry from mixing with fields the imported
        ' file leaves unset.
        ClearDetails()
        ImportJson(openFileDailog1.FileName)
        MessageBox.Show("Import Json Successfully")
    End Sub
End Class
