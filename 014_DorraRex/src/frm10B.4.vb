' Checks and maintains the data entry screen for a Form 10B audit report. ValidateFile clears an
' error grid and runs every check on the tabs and annexure points, writing one message per failure
' into successive rows. It returns True when anything failed. The combo box handlers enable a
' detail grid or amount box only when index 1 (which the messages call "Yes") is chosen, and clear
' and disable it for any other choice, so validation matches what the user can still edit. Opening
' tab index 4 reruns validation, changing sprPart3 recomputes its column totals, and the import
' button clears the form before loading a chosen JSON file.
Imports System.Security.Permissions
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread.CellType

Partial Public Class frm10B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when at least one check fails and False when all pass, so callers must read
    ''' True as "errors found". No check exits early, so a single call lists every problem at once.
    ''' The messages appear in column 0 of sprError_Sheet1 in the order the checks run.
    ''' </summary>
    Private Function ValidateFile() As Boolean
        ' Next free row in the error grid. It starts at 0 and each failure adds one, so three
        ' failures put their messages in rows 0, 1 and 2.
        Dim intrw As Short

        ' Removes messages from an earlier run, so the grid shows only the problems found by this
        ' call.
        sprError_Sheet1.ClearRange(0, 0, sprError_Sheet1.Rows.Count, sprError_Sheet1.ColumnCount - 1, True)

        ' Starts as "no errors". Any failing check below sets it to True, and nothing sets it
        ' back.
        ValidateFile = False

        intrw = 0

        ' Index 0 is treated like no selection, so the first list entry counts as a placeholder
        ' rather than a real choice.
        If cboI.SelectedIndex = -1 Or cboI.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select an Option from the list In Form 10B Tab."
            ValidateFile = True
            intrw = intrw + 1
        End If

        ' Text fields are only tested for being empty. Their content and format are not checked
        ' here.
        If txtName.Text = "" Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter the Name Of trust Or institution."
            ValidateFile = True
            intrw = intrw + 1
        End If

        If txtPAN.Text = "" Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter the PAN Of trust Or institution."
            ValidateFile = True
            intrw = intrw + 1
        End If

        If cboYearEndedAY.Text = "" Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select the Date As On which the B/S And P&L A/c has been prepared."
            ValidateFile = True
            intrw = intrw + 1
        End If

        If cbotrustInst9Flag.SelectedIndex = -1 Or cbotrustInst9Flag.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select an Option from the list In Form 10B."
            ValidateFile = True
            intrw = intrw + 1
        End If

        ' IsDate is the only check here that tests whether the text converts to a date. Blank or
        ' partial text fails it.
        If Not IsDate(auditDt.Text) Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter Audit Date.."
            ValidateFile = True
            intrw = intrw + 1
        End If

        If CboCAName.Text = "" Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter the name Of the CA/ Signing partner Of the Firm."
            ValidateFile = True
            intrw = intrw + 1
        End If

        ' Only the length is tested. "ARCA123456" (10 characters) passes, "123456" fails, and any
        ' text of 10 or more characters passes.
        If txtmembership.Text = "" Or txtmembership.Text.Length < 10 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter the 10 digit Membership No. Of CA/ Signing partner Of the Firm. e.x ARCA after that 6 digit Membership No."
            ValidateFile = True
            intrw = intrw + 1
        End If

        If txtPlace.Text = "" Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter the place Of signing Of the report."
            ValidateFile = True
            intrw = intrw + 1
        End If

        ' Unlike auditDt above, this date is only checked for being blank, not for being a valid
        ' date.
        If txtdate.Text = "" Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter the valid Date Of signing Of the report."
            ValidateFile = True
            intrw = intrw + 1
        End If

        ' For each Annexure-I point, -1 and 0 give the same message through separate checks. Both
        ' cannot be true at once, so at most one message is written per combo.
        If cboAnn2.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 2 Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn2.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 2 Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        ' Choosing index 1 requires an amount. For any other choice the handler below blanks and
        ' disables txtAnn2b, and no error is raised because this check needs index 1.
        If cboAnn2.SelectedIndex = 1 And txtAnn2b.Text = "" Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter relevant amount In point 2 Of Annexure-I As you have chosen Yes."
            ValidateFile = True
            intrw = intrw + 1
        End If

        ' Point 3 has two combos, checked separately. If neither is set, the same message is
        ' written twice, in two rows.
        If cboAnn3a.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select an Option from the drop down menu In point 3 Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn3a.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select an Option from the drop down menu In point 3 Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn3c.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select an Option from the drop down menu In point 3 Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn3c.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select an Option from the drop down menu In point 3 Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If

        If cboAnn4.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 4 Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn4.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 4 Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        ' For point 4 the amounts are entered in the sprPoint4 grid instead of a text box, so
        ' index 1 needs at least one non-empty row there.
        If cboAnn4.SelectedIndex = 1 And sprPoint4_Sheet1.NonEmptyRowCount = 0 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter relevant amount In point 4 Of Annexure-I As you have chosen Yes."
            ValidateFile = True
            intrw = intrw + 1
        End If

        If cboAnn6.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 6 Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn6.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 6 Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn6.SelectedIndex = 1 And txtAnn6.Text = "" Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter relevant amount In point 6 Of Annexure-I As you have chosen Yes."
            ValidateFile = True
            intrw = intrw + 1
        End If

        If cboAnn7.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 7 Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn7.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 7 Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn7.SelectedIndex = 1 And txtAnn7.Text = "" Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter relevant amount In point 7 Of Annexure-I As you have chosen Yes."
            ValidateFile = True
            intrw = intrw + 1
        End If

        If cboAnn8a.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 8(a) Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn8a.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 8(a) Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn8a.SelectedIndex = 1 And txtAnn8a.Text = "" Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter relevant amount In point 8(a) Of Annexure-I As you have chosen Yes."
            ValidateFile = True
            intrw = intrw + 1
        End If

        If cboAnn8b.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 8(b) Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn8b.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 8(b) Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn8b.SelectedIndex = 1 And txtAnn8b.Text = "" Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter relevant amount In point 8(b) Of Annexure-I As you have chosen Yes."
            ValidateFile = True
            intrw = intrw + 1
        End If

        If cboAnn8c.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 8(c) Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn8c.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please Select one Of the options In point 8(c) Of Annexure-I."
            ValidateFile = True
            intrw = intrw + 1
        End If
        If cboAnn8c.SelectedIndex = 1 And txtAnn8c.Text = "" Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter relevant amount In point 8(c) Of Annexure-I As you have chosen Yes."
            ValidateFile = True
            intrw = intrw + 1
        End If


        ' A blank entry passes, otherwise the entry must be exactly 7 characters: "1234567"
        ' passes, "12345" fails. Focus moves the cursor to the field so the user can correct it.
        If Len(txtFirmRegNo.Text) <> 0 And Not (Len(txtFirmRegNo.Text) = 7) Then
            sprError_Sheet1.Cells(intrw, 0).Text = "Please enter 7 character/digit firm registration No Or leave blank."
            ValidateFile = True
            txtFirmRegNo.Focus()
            intrw = intrw + 1
        End If

        ' Checks rows 0 to NonEmptyRowCount - 1, with one message per blank cell in columns 0, 2,
        ' 3 and 4. Two rows that each have two blank cells add four messages, and the messages do
        ' not say which row they came from.
        If sprPart3_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprPart3_Sheet1.NonEmptyRowCount - 1
                If sprPart3_Sheet1.Cells(i, 0).Text = "" Then
                    sprError_Sheet1.Cells(intrw, 0).Text = "Name And Address Of the concern should Not be blank. Annexure III"
                    ValidateFile = True
                    intrw = intrw + 1
                End If
                If sprPart3_Sheet1.Cells(i, 2).Text = "" Then
                    sprError_Sheet1.Cells(intrw, 0).Text = "Nominal Value Of Investment should Not be blank. Annexure III"
                    ValidateFile = True
                    intrw = intrw + 1
                End If
                If sprPart3_Sheet1.Cells(i, 3).Text = "" Then
                    sprError_Sheet1.Cells(intrw, 0).Text = "Income from the Investment should Not be blank. Annexure III"
                    ValidateFile = True
                    intrw = intrw + 1
                End If
                If sprPart3_Sheet1.Cells(i, 4).Text = "" Then
                    sprError_Sheet1.Cells(intrw, 0).Text = "Whether the amount exceeded 5 percent Of the capital Of the concern during the previous year-say, Yes/No should Not be blank. Annexure III"
                    ValidateFile = True
                    intrw = intrw + 1
                End If
            Next
        End If
        ' This check compares the combo's text with "Yes", while the others compare SelectedIndex.
        If cboPart28.Text = "Yes" And sprPart28_Sheet1.NonEmptyRowCount = 0 Then
            sprError_Sheet1.Cells(intrw, 0).Text = "If Selected Yes in Annexure II point 28 then enter details."
            ValidateFile = True
            txtFirmRegNo.Focus()
            intrw = intrw + 1
        End If
        Return ValidateFile
    End Function

    ''' <summary>
    ''' Parts 21 to 28 share this pattern. Index 1 enables the part's grid. Any other real choice
    ''' clears the grid's data and disables it, so rows entered earlier do not remain. Index -1 (no
    ''' selection) returns at once and leaves the grid as it is.
    ''' </summary>
    Private Sub cboPart21_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPart21.SelectedIndexChanged
        If cboPart21.SelectedIndex = -1 Then Exit Sub

        If cboPart21.SelectedIndex = 1 Then
            sprPart21.Enabled = True
        Else
            ' The cleared area runs from row 0 for NonEmptyRowCount rows across all columns, which
            ' covers every filled row.
            sprPart21_Sheet1.ClearRange(0, 0, sprPart21_Sheet1.NonEmptyRowCount, sprPart21_Sheet1.ColumnCount, True)
            sprPart21.Enabled = False
        End If
    End Sub

    Private Sub cboPart22_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPart22.SelectedIndexChanged
        If cboPart22.SelectedIndex = -1 Then Exit Sub

        If cboPart22.SelectedIndex = 1 Then
            sprPart22.Enabled = True
        Else
            sprPart22_Sheet1.ClearRange(0, 0, sprPart22_Sheet1.NonEmptyRowCount, sprPart22_Sheet1.ColumnCount, True)
            sprPart22.Enabled = False
        End If
    End Sub

    Private Sub cboPart23_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPart23.SelectedIndexChanged
        If cboPart23.SelectedIndex = -1 Then Exit Sub

        If cboPart23.SelectedIndex = 1 Then
            sprPart23.Enabled = True
        Else
            sprPart23_Sheet1.ClearRange(0, 0, sprPart23_Sheet1.NonEmptyRowCount, sprPart23_Sheet1.ColumnCount, True)
            sprPart23.Enabled = False
        End If
    End Sub

    Private Sub cboPart24_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPart24.SelectedIndexChanged
        If cboPart24.SelectedIndex = -1 Then Exit Sub

        If cboPart24.SelectedIndex = 1 Then
            sprPart24.Enabled = True
        Else
            sprPart24_Sheet1.ClearRange(0, 0, sprPart24_Sheet1.NonEmptyRowCount, sprPart24_Sheet1.ColumnCount, True)
            sprPart24.Enabled = False
        End If
    End Sub

    Private Sub cboPart25_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPart25.SelectedIndexChanged
        If cboPart25.SelectedIndex = -1 Then Exit Sub

        If cboPart25.SelectedIndex = 1 Then
            sprPart25.Enabled = True
        Else
            sprPart25_Sheet1.ClearRange(0, 0, sprPart25_Sheet1.NonEmptyRowCount, sprPart25_Sheet1.ColumnCount, True)
            sprPart25.Enabled = False
        End If
    End Sub

    Private Sub cboPart26_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPart26.SelectedIndexChanged
        If cboPart26.SelectedIndex = -1 Then Exit Sub

        If cboPart26.SelectedIndex = 1 Then
            sprPart26.Enabled = True
        Else
            sprPart26_Sheet1.ClearRange(0, 0, sprPart26_Sheet1.NonEmptyRowCount, sprPart26_Sheet1.ColumnCount, True)
            sprPart26.Enabled = False
        End If
    End Sub

    Private Sub cboPart27_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPart27.SelectedIndexChanged
        If cboPart27.SelectedIndex = -1 Then Exit Sub

        If cboPart27.SelectedIndex = 1 Then
            sprPart27.Enabled = True
        Else
            sprPart27_Sheet1.ClearRange(0, 0, sprPart27_Sheet1.NonEmptyRowCount, sprPart27_Sheet1.ColumnCount, True)
            sprPart27.Enabled = False
        End If
    End Sub

    Private Sub cboPart28_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPart28.SelectedIndexChanged
        If cboPart28.SelectedIndex = -1 Then Exit Sub

        If cboPart28.SelectedIndex = 1 Then
            sprPart28.Enabled = True
        Else
            sprPart28_Sheet1.ClearRange(0, 0, sprPart28_Sheet1.NonEmptyRowCount, sprPart28_Sheet1.ColumnCount, True)
            sprPart28.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Recomputes five totals from sprPart3 columns 4 to 8 after each cell change. Each total box
    ''' is blanked, then for every row it is replaced by Val of its own text plus Val of the cell.
    ''' Val gives 0 for blank or non-numeric text, so column 4 values 100, blank and 50 produce
    ''' "150".
    ''' </summary>
    Private Sub sprPart3_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPart3.Change
        Dim i As Integer
        ' Blanking the boxes first is what stops the totals from adding onto the previous result
        ' on every change event.
        txtTotEquityShare.Text = ""
        txttotPreference.Text = ""
        txttotSweet.Text = ""
        txtNominalInvest.Text = ""
        txtIncomeInv.Text = ""
        ' If the grid has no non-empty rows, the loop does not run and all five boxes stay blank
        ' rather than showing 0.
        For i = 0 To sprPart3_Sheet1.NonEmptyRowCount - 1
            txtTotEquityShare.Text = Val(txtTotEquityShare.Text) + Val(sprPart3_Sheet1.Cells(i, 4).Value)
            txttotPreference.Text = Val(txttotPreference.Text) + Val(sprPart3_Sheet1.Cells(i, 5).Value)
            txttotSweet.Text = Val(txttotSweet.Text) + Val(sprPart3_Sheet1.Cells(i, 6).Value)
            txtNominalInvest.Text = Val(txtNominalInvest.Text) + Val(sprPart3_Sheet1.Cells(i, 7).Value)
            txtIncomeInv.Text = Val(txtIncomeInv.Text) + Val(sprPart3_Sheet1.Cells(i, 8).Value)
        Next
    End Sub

    ''' <summary>
    ''' Annexure points with a single amount box follow this pattern. Index 1 enables the box. Any
    ''' other choice empties and disables it, so ValidateFile's amount check applies only when index
    ''' 1 is chosen.
    ''' </summary>
    Private Sub cboAnn2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAnn2.SelectedIndexChanged
        If cboAnn2.SelectedIndex = -1 Then Exit Sub

        If cboAnn2.SelectedIndex = 1 Then
            txtAnn2b.Enabled = True
        Else
            txtAnn2b.Text = ""
            txtAnn2b.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Point 4 clears and disables the sprPoint4 grid instead of a text box, which matches the
    ''' row-count check in ValidateFile.
    ''' </summary>
    Private Sub cboAnn4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAnn4.SelectedIndexChanged
        If cboAnn4.SelectedIndex = -1 Then Exit Sub

        If cboAnn4.SelectedIndex = 1 Then
            sprPoint4.Enabled = True
        Else
            sprPoint4_Sheet1.ClearRange(0, 0, sprPoint4_Sheet1.NonEmptyRowCount, sprPoint4_Sheet1.ColumnCount, True)
            sprPoint4.Enabled = False
        End If
    End Sub

    Private Sub cboAnn6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAnn6.SelectedIndexChanged
        If cboAnn6.SelectedIndex = -1 Then Exit Sub

        If cboAnn6.SelectedIndex = 1 Then
            txtAnn6.Enabled = True
        Else
            txtAnn6.Text = ""
            txtAnn6.Enabled = False
        End If
    End Sub

    Private Sub cboAnn7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAnn7.SelectedIndexChanged
        If cboAnn7.SelectedIndex = -1 Then Exit Sub

        If cboAnn7.SelectedIndex = 1 Then
            txtAnn7.Enabled = True
        Else
            txtAnn7.Text = ""
            txtAnn7.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Points 8(a), 8(b) and 8(c) each have their own combo and box, handled the same way as points
    ''' 2, 6 and 7.
    ''' </summary>
    Private Sub cboAnn8a_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAnn8a.SelectedIndexChanged
        If cboAnn8a.SelectedIndex = -1 Then Exit Sub

        If cboAnn8a.SelectedIndex = 1 Then
            txtAnn8a.Enabled = True
        Else
            txtAnn8a.Text = ""
            txtAnn8a.Enabled = False
        End If
    End Sub

    Private Sub cboAnn8b_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAnn8b.SelectedIndexChanged
        If cboAnn8b.SelectedIndex = -1 Then Exit Sub

        If cboAnn8b.SelectedIndex = 1 Then
            txtAnn8b.Enabled = True
        Else
            txtAnn8b.Text = ""
            txtAnn8b.Enabled = False
        End If
    End Sub
    Private Sub cboAnn8c_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAnn8c.SelectedIndexChanged
        If cboAnn8c.SelectedIndex = -1 Then Exit Sub

        If cboAnn8c.SelectedIndex = 1 Then
            txtAnn8c.Enabled = True
        Else
            txtAnn8c.Text = ""
            txtAnn8c.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opening tab index 4 reruns ValidateFile every time, so the error grid reflects the current
    ''' entries. The return value is not used here, and the result is seen only in the grid. Opening
    ''' tab index 3 sizes sprPart3 to TabPage4's width minus 20, so a page 800 wide gives a grid 780
    ''' wide.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 4 Then
            ValidateFile()
        ElseIf TabControl1.SelectedIndex = 3 Then
            sprPart3.Width = TabPage4.Width - 20
        End If
    End Sub

    ''' <summary>
    ''' Asks the user to choose a .json file. ClearDetails and ImportJson run only after a file has
    ''' been chosen, so cancelling leaves the current entries untouched.
    ''' </summary>
    Private Sub btnImportjson_Click(sender As Object, e As EventArgs) Handles btnImportjson.Click
        Dim objOpenFileDialog As New OpenFileDialog
        objOpenFileDialog.DefaultExt = ".json"
        objOpenFileDialog.Filter = "json File (*.json)|*.json"
        ' Only Cancel stops here. Any other dialog result goes on to clear the form and import.
        If objOpenFileDialog.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If

        ' The form is cleared before the import, so ImportJson starts from emptied fields.
        ClearDetails()

        ImportJson(objOpenFileDialog.FileName)
    End Sub
End Class
