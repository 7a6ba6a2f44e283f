' Backs a form that keeps an assessee's Form 10-IEA and 10-IFA details. It lists 10-IFA rows in a
' grid and exports them, copies previous-year values into the input controls, and saves the
' current year's 10-IEA row. It also stores and opens an acknowledgement PDF in a shared folder
' and enables or clears dependent Yes/No fields. The handlers share the StrSql text,
' intAssesseeNo, strAY, strPrevAY, dtAssessee and strSharedFolderPath. The cboYN1 handler decides
' which of the cboYN2–cboYN4 groups can be used, and the resets it makes run those handlers too.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing


Partial Public Class frm10IEAReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the grid with every assessee that has a Form10IFADetls row; the join has no filter, so
    ''' the grid is not limited to the current assessee. Columns 0–7 take AY, name, PAN, the three
    ''' 115BAE answers, then ack date and number.
    ''' </summary>
    Private Sub btnGenerate10IFA_Click(sender As Object, e As EventArgs) Handles btnGenerate10IFA.Click
        Dim dtTemp As DataTable
        Dim i As Integer
        Dim J As Integer

        StrSql = "SELECT e.AssesseeNo, e.PAN,e.AssesseeName, d.*FROM AssesseeInfo AS e JOIN Form10IFADetls AS d ON e.AssesseeNo = d.AssesseeNo"
        dtTemp = Connect.GetTable(StrSql)

        J = 0
        If dtTemp.Rows.Count > 0 Then
            For i = 0 To dtTemp.Rows.Count - 1
                ' The grid grows one row at a time whenever the write position reaches the last
                ' row, so one empty row stays below the data. For example, with RowCount 3, rows 0
                ' and 1 are written in place; at J = 2 the test 2 >= 2 holds and RowCount becomes
                ' 4.
                If J >= sprForm10IFA_Sheet1.RowCount - 1 Then
                    sprForm10IFA_Sheet1.RowCount += 1
                End If
                sprForm10IFA_Sheet1.Cells(J, 0).Text = dtTemp.Rows(i)("AY").ToString()
                sprForm10IFA_Sheet1.Cells(J, 1).Text = dtTemp.Rows(i)("AssesseeName").ToString()
                sprForm10IFA_Sheet1.Cells(J, 2).Text = dtTemp.Rows(i)("PAN").ToString()
                sprForm10IFA_Sheet1.Cells(J, 3).Text = dtTemp.Rows(i)("OptednewtaxRegime115BAE").ToString()
                sprForm10IFA_Sheet1.Cells(J, 4).Text = dtTemp.Rows(i)("OptednewtaxRegime115BAE1").ToString()
                sprForm10IFA_Sheet1.Cells(J, 5).Text = dtTemp.Rows(i)("OptednewtaxRegime115BAE2").ToString()
                sprForm10IFA_Sheet1.Cells(J, 6).Text = dtTemp.Rows(i)("Form10IFAAckDate").ToString()
                sprForm10IFA_Sheet1.Cells(J, 7).Text = dtTemp.Rows(i)("Form10IFAAckno").ToString()
                J += 1
            Next
        End If
    End Sub

    Private Sub btnExport10IFA_Click(sender As Object, e As EventArgs) Handles btnExport10IFA.Click
        ' Any runtime error jumps to L1, which logs and reports it, and Resume L0 then leaves the
        ' handler.
        On Error GoTo L1

        Dim SaveFile As New SaveFileDialog
        SaveFile.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so 2 preselects "All files".
        SaveFile.FilterIndex = 2
        SaveFile.RestoreDirectory = True

        SaveFile.FileName = "Form 10IFA Report"

        If SaveFile.ShowDialog() = DialogResult.OK Then
            ' SaveHtml writes HTML markup, even though the suggested filter is .xls.
            sprForm10IFA_Sheet1.SaveHtml(SaveFile.FileName)
            ShowMessage("File Exported Successfully.")
        End If

L0:
        Exit Sub
L1:
        ClsError.LogError("frm10IEAReport - btnExport10IFA_Click")
        ClsError.ReportErrors()
        Resume L0

    End Sub

    Private Sub cbo3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo3.SelectedIndexChanged
        ' Answering "No" here empties the third ack date and number.
        If cbo3.Text = "No" Then
            mskForm10IEADate3.Text = ""
            txtForm10IEAAckNo3.Text = ""
        End If
    End Sub

    Private Sub btnCopy10IEA_Click(sender As Object, e As EventArgs) Handles btnCopy10IEA.Click
        Dim dtTemp As DataTable

        If ShowDialogMSG("Do you want to copy Form 10-IEA Previous year Data?") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Only the first matching row is read. Doubling single quotes keeps a quote inside
        ' strPrevAY from ending the SQL string literal.
        StrSql = "select * from Form10IEADetls where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strPrevAY.Replace("'", "''") & "'"
        dtTemp = Connect.GetTable(StrSql)
        If dtTemp.Rows.Count > 0 Then
            cboOutNewTax.Text = dtTemp.Rows(0)("OutnewtaxRegime115BAC").ToString()
            mskForm10IEADate.Text = dtTemp.Rows(0)("Form10IEAAckDate").ToString()
            txtForm10IEAAckNo.Text = dtTemp.Rows(0)("Form10IEAAckno").ToString()
        Else
            ShowMessage("Previous Year Data not found")
        End If
        dtTemp.Dispose()
    End Sub

    Private Sub btncopy10IFA_Click(sender As Object, e As EventArgs) Handles btncopy10IFA.Click
        Dim dtTemp As DataTable

        If ShowDialogMSG("Do you want to copy Form 10-IFA Previous year Data?") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Copies the previous year's 10-IFA answers and acknowledgement into the current 10-IFA
        ' inputs; an empty result only shows a message.
        StrSql = "select * from Form10IFADetls where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strPrevAY.Replace("'", "''") & "'"
        dtTemp = Connect.GetTable(StrSql)
        If dtTemp.Rows.Count > 0 Then
            cboIs115BAE.Text = dtTemp.Rows(0)("OptednewtaxRegime115BAE").ToString()
            cboIs115BAE1.Text = dtTemp.Rows(0)("OptednewtaxRegime115BAE1").ToString()
            MskForm10IFADate.Text = dtTemp.Rows(0)("Form10IFAAckDate").ToString()
            txtForm10IFAAckNo.Text = dtTemp.Rows(0)("Form10IFAAckno").ToString()

        Else
            ShowMessage("Previous Year Data not found")
        End If
        dtTemp.Dispose()
    End Sub

    Private Sub btnSaveData_Click(sender As Object, e As EventArgs) Handles btnSaveData.Click
        Dim dtTemp As DataTable
        Dim dtRow As DataRow

        ' Saving replaces the stored row. It deletes any row for this assessee and year first, so
        ' this path leaves at most one such row.
        StrSql = "Delete from Form10IEADetls where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY.Replace("'", "''") & "'"
        Connect.RunSql(StrSql)

        ' Runs right after the delete, so it returns no rows. It only yields an empty table with
        ' the column layout for building the new row, which Connect.UpdateDataSet then gets
        ' together with this same query.
        StrSql = "Select * from Form10IEADetls where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY.Replace("'", "''") & "'"
        dtTemp = Connect.GetTable(StrSql)

        dtRow = dtTemp.NewRow

        dtRow("AssesseeNo") = intAssesseeNo.ToString
        dtRow("AY") = strAY.ToString()
        dtRow("cboAY1") = cboAY1.Text
        dtRow("cboAY2") = cboAY2.Text
        dtRow("Form10IEAAckno") = Ack1.Text
        ' The column suffix is one less than the control number: cboYN1, mskDate1 and Ack1 go to
        ' the unsuffixed columns, cboYN2/mskDate2/Ack2 to suffix 1, and so on up to
        ' cboYN4/mskDate4/Ack4 in suffix 3.
        dtRow("OutnewtaxRegime115BAC") = cboYN1.Text

        dtRow("Form10IEAAckDate") = mskDate1.Text
        dtRow("Form10IEAAckno") = Ack1.Text
        dtRow("OutnewtaxRegime115BAC1") = cboYN2.Text

        dtRow("Form10IEAAckDate1") = mskDate2.Text
        dtRow("Form10IEAAckno1") = Ack2.Text
        dtRow("OutnewtaxRegime115BAC2") = cboYN3.Text

        dtRow("Form10IEAAckDate2") = mskDate3.Text
        dtRow("Form10IEAAckno2") = Ack3.Text
        dtRow("OutnewtaxRegime115BAC3") = cboYN4.Text

        dtRow("Form10IEAAckDate3") = mskDate4.Text
        dtRow("Form10IEAAckno3") = Ack4.Text

        dtTemp.Rows.Add(dtRow)
        Connect.UpdateDataSet(StrSql, dtTemp)
        ShowMessage("Data saved successfully.")

    End Sub

    Private Sub btnCopydata_Click(sender As Object, e As EventArgs) Handles btnCopydata.Click
        Dim dtTemp As DataTable

        If ShowDialogMSG("Do you want to copy Form 10-IEA Previous year Data?") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        StrSql = "select * from Form10IEADetls where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strPrevAY.Replace("'", "''") & "'"
        dtTemp = Connect.GetTable(StrSql)
        If dtTemp.Rows.Count > 0 Then
            ' Both answers are set to "Yes" before the dates and numbers are filled. A matching
            ' item changes the selection, so the cboYN1 and cboYN2 handlers run first and enable
            ' the date and ack fields for rows 1 and 2 instead of clearing them afterwards.
            cboYN1.Text = "Yes"
            mskDate1.Text = dtTemp.Rows(0)("Form10IEAAckDate").ToString()
            Ack1.Text = dtTemp.Rows(0)("Form10IEAAckno").ToString()

            cboYN2.Text = "Yes"
            mskDate2.Text = dtTemp.Rows(0)("Form10IEAAckDate1").ToString()
            Ack2.Text = dtTemp.Rows(0)("Form10IEAAckno1").ToString()
            ShowMessage("Data copied successfully.")

        Else
            ShowMessage("Previous Year Data not found")
        End If
        dtTemp.Dispose()
    End Sub

    Private Sub btnCloseData_Click(sender As Object, e As EventArgs) Handles btnCloseData.Click
        Me.Close()
    End Sub

    Private Sub LinkSave_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkSave.LinkClicked
        ' Without a shared folder there is nowhere to store the PDF, so the settings form is
        ' shown, raised and restored, and nothing else happens.
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            My.Forms.frmApplicationSetting.Show()
            My.Forms.frmApplicationSetting.BringToFront()
            My.Forms.frmApplicationSetting.WindowState = FormWindowState.Normal
            Exit Sub
        End If

        Dim FilePath As String
        Dim SaveFilePath As String
        ' The link caption acts as the state. "Save…" means no stored copy is known yet and asks
        ' for a file; "Open…" opens the stored copy.
        If linkSave10IEAAck.Text = "Save Form 10IEA Ack" Then
            Dim openFileDialog1 As New OpenFileDialog
            openFileDialog1.Filter = "Form10IEA Acknowledgemwnt File-pdf|*.pdf|All Files|*.*"
            openFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            openFileDialog1.Title = "Form10IEA Acknowledgement"

            If openFileDialog1.ShowDialog() = DialogResult.OK Then
                If Not IO.Directory.Exists(strSharedFolderPath & "\e-Return Ack") Then
                    IO.Directory.CreateDirectory(strSharedFolderPath & "\e-Return Ack")
                End If

                FilePath = openFileDialog1.FileName
                ' The stored name is <shared>\e-Return Ack\<PAN>_<AY>_10IEA.pdf, using the first
                ' dtAssessee row's PAN and strAY. Trim only strips the part before "_10IEA.pdf".
                ' The delete and open handlers build the same path.
                SaveFilePath = Trim(strSharedFolderPath & "\e-Return Ack\" & dtAssessee.Rows(0)("PAN").ToString() & "_" & strAY.ToString()) & "_10IEA.pdf"
                ' File.Copy with no overwrite argument throws if a file with that name already
                ' exists.
                System.IO.File.Copy(FilePath, SaveFilePath)
                ' If the copy is not visible yet, waits three seconds before the caption changes
                ' to "Open".
                If System.IO.File.Exists(SaveFilePath) = False Then
                    Threading.Thread.Sleep(3000)
                End If
                linkSave10IEAAck.LinkColor = Color.DarkGreen
                linkSave10IEAAck.Text = "Open Form 10IEA Ack"
            End If
        ElseIf linkSave10IEAAck.Text = "Open Form 10IEA Ack" Then
            ' Process.Start on a document path opens it in the program registered for .pdf files.
            Process.Start(Trim(strSharedFolderPath & "\e-Return Ack\" & dtAssessee.Rows(0)("PAN").ToString() & "_" & strAY.ToString()) & "_10IEA.pdf")
        End If
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        If ShowDialogMSG("Are you sure want to delete Form 10IEA Acknowledgement file?") = Windows.Forms.DialogResult.Yes Then
            ' Deletes the stored acknowledgement at the same computed path, then resets the link
            ' caption and colour to the "Save" state.
            System.IO.File.Delete(Trim(strSharedFolderPath & "\e-Return Ack\" & dtAssessee.Rows(0)("PAN").ToString() & "_" & strAY.ToString()) & "_10IEA.pdf")
            LinkSave.Text = "Save Form 10IEA Ack"
            LinkSave.LinkColor = Color.Blue
        End If
    End Sub

    Private Sub LinkUpload_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkUpload.LinkClicked
        Dim quicklink As New QuickLinkUtility
        ' Passes the fixed values "10IE" and "Chrome" with the first assessee row's PAN and
        ' eFilePwd to QuickLinkUtility.Quicklinks.
        quicklink.Quicklinks("10IE", "Chrome", dtAssessee.Rows(0)("PAN").ToString(), dtAssessee.Rows(0)("eFilePwd").ToString())
    End Sub

    Private Sub cboYN1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboYN1.SelectedIndexChanged
        ' All four highlight labels are cleared first so that only the branch taken colours its
        ' labels.
        Label23.BackColor = Color.Transparent
        Label21.BackColor = Color.Transparent
        Label22.BackColor = Color.Transparent
        Label136.BackColor = Color.Transparent

        ' Three states: "Yes" opens rows 1–3 and closes row 4, "No" closes rows 1–3 and opens row
        ' 4, and anything else, including a blank selection, closes and clears every row.
        If cboYN1.Text = "Yes" Then
            ' Setting SelectedIndex to -1 raises cboYN4's own handler, which also clears and
            ' disables the row-4 date and ack.
            cboYN4.SelectedIndex = -1
            cboYN4.Enabled = False

            cboYN2.Enabled = True
            cboYN3.Enabled = True
            Label23.BackColor = Color.LightGreen
            Label21.BackColor = Color.LightGreen

            mskDate4.Text = ""
            Ack4.Text = ""
            mskDate4.Enabled = False
            Ack4.Enabled = False

            cboAY1.Enabled = True
            mskDate1.Enabled = True
            Ack1.Enabled = True
            cboAY2.Enabled = True
            mskDate2.Enabled = True
            Ack2.Enabled = True
            mskDate3.Enabled = True
            Ack3.Enabled = True

        ElseIf cboYN1.Text = "No" Then
            Label22.BackColor = Color.LightGreen

            cboYN4.Enabled = True
            ' Resetting cboYN2 runs its Else branch, which re-enables cboYN3 and the row-3 fields.
            ' The explicit disables below must come after these resets, or those fields would stay
            ' enabled.
            cboYN2.SelectedIndex = -1
            cboYN2.Enabled = False
            cboYN3.SelectedIndex = -1
            cboYN3.Enabled = False

            cboAY1.SelectedIndex = -1
            mskDate1.Text = ""
            Ack1.Text = ""
            cboAY2.SelectedIndex = -1
            mskDate2.Text = ""
            Ack2.Text = ""

            mskDate3.Text = ""
            Ack3.Text = ""

            cboAY1.Enabled = False
            mskDate1.Enabled = False
            Ack1.Enabled = False
            cboAY2.Enabled = False
            mskDate2.Enabled = False
            Ack2.Enabled = False
            mskDate3.Enabled = False
            Ack3.Enabled = False

            mskDate4.Enabled = True
            Ack4.Enabled = True

        Else
            ' Same order as the "No" branch: the selection resets fire the dependent handlers
            ' first, and the clears and disables after them decide the final state.
            cboYN2.SelectedIndex = -1
            cboYN3.SelectedIndex = -1
            cboYN4.SelectedIndex = -1
            cboAY1.SelectedIndex = -1
            cboAY2.SelectedIndex = -1

            cboYN2.Enabled = False
            cboYN3.Enabled = False
            cboYN4.Enabled = False
            cboAY1.Enabled = False
            cboAY2.Enabled = False

            mskDate1.Text = ""
            Ack1.Text = ""
            mskDate1.Enabled = False
            Ack1.Enabled = False
            mskDate2.Text = ""
            Ack2.Text = ""
            mskDate2.Enabled = False
            Ack2.Enabled = False
            mskDate3.Text = ""
            Ack3.Text = ""
            mskDate3.Enabled = False
            Ack3.Enabled = False
            mskDate4.Text = ""
            Ack4.Text = ""
            mskDate4.Enabled = False
            Ack4.Enabled = False

        End If

    End Sub

    Private Sub cboYN2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboYN2.SelectedIndexChanged
        ' "Yes" opens row 2 and closes row 3. Anything else, including -1 from a reset, clears and
        ' closes row 2, opens row 3 and marks Label136 yellow.
        If cboYN2.Text = "Yes" Then
            cboYN3.SelectedIndex = -1
            cboYN3.Enabled = False

            mskDate3.Text = ""
            Ack3.Text = ""
            mskDate3.Enabled = False
            Ack3.Enabled = False

            mskDate2.Enabled = True
            Ack2.Enabled = True
            cboAY2.Enabled = True

            Label136.BackColor = Color.Transparent

        Else
            Label136.BackColor = Color.Yellow

            cboYN3.Enabled = True

            cboAY2.SelectedIndex = -1
            mskDate2.Text = ""
            Ack2.Text = ""
            mskDate2.Enabled = False
            Ack2.Enabled = False
            cboAY2.Enabled = False

            mskDate3.Enabled = True
            Ack3.Enabled = True
        End If
    End Sub

    Private Sub cboYN3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboYN3.SelectedIndexChanged
        ' Only "Yes" opens the row-3 date and ack. Any other value, including a cleared selection,
        ' also empties them.
        If cboYN3.Text = "Yes" Then
            mskDate3.Enabled = True
            Ack3.Enabled = True
        Else
            mskDate3.Enabled = False
            Ack3.Enabled = False

            mskDate3.Text = ""
            Ack3.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the row-4 date and ack, controlled by cboYN4.
    ''' </summary>
    Private Sub cboYN4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboYN4.SelectedIndexChanged
        If cboYN4.Text = "Yes" Then
            mskDate4.Enabled = True
            Ack4.Enabled = True
        Else
            mskDate4.Enabled = False
            Ack4.Enabled = False

            mskDate4.Text = ""
            Ack4.Text = ""
        End If
    End Sub
End Class
