' Resets and saves an ITR-3 return form. ClearForm blanks every grid on every tab page, choosing
' per grid a first row and column so that label cells survive, then restores the "Details" button
' cells and reloads the return details and assessment year. Choosing an auditor fills the
' membership number, PAN and firm from the master table. Saving builds a file path from DBPath,
' the assessee number, strAY and a return-type suffix, replaces any old file with freshly
' generated XML, saves the details and optionally copies the file into the database.
Option Explicit On

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True at the start of every save attempt, before any of the early exits.
    ''' </summary>
    Dim blnSaveReturn As Boolean
    Dim i As Integer

    Private Sub ClearForm()
        Dim Ctrl As Object
        Dim spd As FarPoint.Win.Spread.FpSpread
        Dim index As Int16, row As Int16

        grbITRDetails.Visible = False

        ' Setting RowCount to 0 and then 1 discards all entered rows and leaves a single blank
        ' entry row.
        sprsal171_Sheet1.RowCount = 0
        sprsal171_Sheet1.RowCount = 1

        sprSal172_Sheet1.RowCount = 0
        sprSal172_Sheet1.RowCount = 1

        sprSal173_Sheet1.RowCount = 0
        sprSal173_Sheet1.RowCount = 1

        cboNonResJuri.Text = ""
        txtNonResTIN.Text = ""
        txtNonResPeriod.Text = ""
        txtNonResTIN2.Text = ""


        For Each tabpg As TabPage In TabControl1.TabPages
            For Each ctrl In tabpg.Controls

                If TypeOf ctrl Is FarPoint.Win.Spread.FpSpread Then
                    spd = ctrl
                    index = 0
                    row = 0
                    row = 0

                    ' row and index are the first row and column the clearing loop touches, so
                    ' label cells to their left and above are kept; for sprSTCG, index 4 keeps
                    ' columns 0 to 3 and clears from column 4 on row 0. Names not listed leave
                    ' both at 0.
                    Select Case CType(ctrl, FarPoint.Win.Spread.FpSpread).Name
                        Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses", "sprSetOffCY", "sprOSAccruDtls", "sprSchAlMobable", "sprDeduction35"
                            index = 1
                        Case "sprCGSetOffLOsses", "sprSch80IA", "sprSch80IB"
                            index = 2
                        Case "spr80ICIE", "sprSCHAMT"
                            index = 3
                        Case "sprSTCG", "sprLTCG", "sprOI"
                            index = 4
                        Case "sprSchAL", "sprSchBP"
                            index = 5
                        Case "sprITR2Sch5A"
                            ' This grid's clearing starts at row 3, so the two values in column 2
                            ' above it are blanked here by hand.
                            spd.ActiveSheet.Cells(0, 2).Text = ""
                            spd.ActiveSheet.Cells(1, 2).Text = ""
                            row = 3
                            index = 2
                        Case "sprSchAMTC16"
                            spd.ActiveSheet.Cells(0, 5).Text = ""
                            spd.ActiveSheet.Cells(1, 5).Text = ""
                            row = 7
                            index = 1
                        Case "sprLTCGLand", "sprSTCGLand"
                            row = 2
                            index = 4
                        Case "sprBalanceSheet", "sprPLAccount", "sprDPM", "sprDOA", "sprDCG", "sprDEP", "sprManuAc", "sprTrading", "sprBPSetOff"
                            ' Continue For moves to the next control on the tab page, so these
                            ' grids keep their contents untouched.
                            Continue For
                        Case Else

                    End Select

                    ' Grids with no start offsets are reset to two empty rows instead of being
                    ' cleared cell by cell.
                    If row = 0 And index = 0 Then
                        spd.ActiveSheet.RowCount = 0
                        spd.ActiveSheet.RowCount = 2
                    Else
                        ' Bounded by the non-empty counts, so only the used area is visited; check
                        ' boxes become False, and cells holding a formula keep it because writing
                        ' Text would overwrite it.
                        For sheetno As Integer = row To spd.ActiveSheet.NonEmptyRowCount - 1
                            For colno As Integer = index To spd.ActiveSheet.NonEmptyColumnCount - 1
                                If TypeOf spd.ActiveSheet.Cells(sheetno, colno).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                                    spd.ActiveSheet.Cells(sheetno, colno).Value = False
                                End If
                                If spd.ActiveSheet.Cells(sheetno, colno).Formula = "" Then
                                    spd.ActiveSheet.Cells(sheetno, colno).Text = ""
                                End If
                            Next
                        Next
                    End If
                End If
            Next

            ' Other controls on the tab page are cleared after its grids have been handled.
            Call ClearControlText(tabpg)

        Next


        ' One button cell type is shared by all the cells below; the clearing loop blanked these
        ' cells, so their buttons and their "0" values are put back here.
        Dim btnCell As New FarPoint.Win.Spread.CellType.ButtonCellType
        btnCell.Text = "Details"

        sprSTCG_Sheet1.Cells(47, 4).CellType = btnCell
        sprSTCG_Sheet1.Cells(47, 4).Value = "0"

        ' Row 11 gets a button in every column from 4 up to the last column of the grid.
        For i = 4 To sprSTCGLand_Sheet1.ColumnCount - 1
            sprSTCGLand_Sheet1.Cells(11, i).CellType = btnCell
            sprSTCGLand_Sheet1.Cells(11, i).Value = "0"
        Next

        For i = 4 To sprLTCGLand_Sheet1.ColumnCount - 1
            sprLTCGLand_Sheet1.Cells(11, i).CellType = btnCell
            sprLTCGLand_Sheet1.Cells(11, i).Value = "0"
        Next

        sprSTCG_Sheet1.Cells(50, 4).CellType = btnCell
        sprSTCG_Sheet1.Cells(50, 4).Value = "0"

        sprSTCG_Sheet1.Cells(57, 4).CellType = btnCell
        sprSTCG_Sheet1.Cells(57, 4).Value = "0"

        pnlLTCG9.Visible = False
        ' ClearRange with True clears data only, across the used area of the deduction grid.
        sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, True)

        sprLTCG_Sheet1.Cells(104, 4).CellType = btnCell
        sprLTCG_Sheet1.Cells(104, 4).Value = 0

        Call FillITRDetails("")
        txtAY.Text = strAY.Trim
        cboCivilCode.SelectedIndex = 1

        ' The first four characters of the year are kept, so "2019-20" gives "2019".
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        sprSchUD_Sheet1.Cells(0, 0).Text = txtAY.Text

    End Sub

    Private Sub txtAuditorName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuditorName.SelectedIndexChanged
        Dim dt As DataTable

        ' Backslashes and single quotes are doubled before the name goes into the SQL literal, so
        ' A'B is sent as A''B.
        strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" & Replace(Replace(txtAuditorName.Text, "\", "\\"), "'", "''") & "'"
        dt = GetTable(strsql)
        ' With no matching auditor the three fields keep their old values; database nulls become
        ' empty text.
        If dt.Rows.Count > 0 Then
            txtAuditorMembershipNo.Text = IIf(IsDBNull(dt.Rows(0).Item("Col11")) = True, "", dt.Rows(0).Item("Col11"))
            mskAuditorPAN.Text = IIf(IsDBNull(dt.Rows(0).Item("Col4")) = True, "", dt.Rows(0).Item("Col4"))
            txtAuditorNameProprietorshipFirm.Text = IIf(IsDBNull(dt.Rows(0).Item("Col5")) = True, "", dt.Rows(0).Item("Col5"))
        End If
    End Sub
    Private Sub PicSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSave.Click
        Dim strFileName As String
        Dim strFolderName As String
        Dim clsSaveXMLtoDB As clsSaveXMLtoDB

        blnSaveReturn = True
        ' A plain string comparison; years written as "2020-21" or later sort at or above it and
        ' stop the save, while "2019-20" sorts below and goes on.
        If txtAY.Text >= "2020-21" Then
            MsgBox("Return form For A.Y. 2020-21 is not notified." & vbNewLine & "We are providing the ITR Return Form temporarily for A.Y. 2019-20 in OLD Format. Hence this form will Not be Saved. New Form will be updated ASAP.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If

        ' The suffix follows the return type; with DBPath "X", assessee 12, strAY "2019-20" and
        ' Revised, the path is "X\ITR\ITR-3 12 2019-20R". The year comes from strAY, not txtAY.
        If cboReturnType.Text = "Revised" Then
            strFileName = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " + strAY + "R"
        ElseIf cboReturnType.Text = "Rectification" Then
            strFileName = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " + strAY + "I"
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            strFileName = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " + strAY + "D"
        Else
            strFileName = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " + strAY
        End If

        strFolderName = DBPath & "\ITR"

        If Not FileIO.FileSystem.DirectoryExists(strFolderName) Then
            FileIO.FileSystem.CreateDirectory(strFolderName)
        End If

        ' Any earlier file at this path is deleted so GenerateXML writes a fresh one.
        If FileIO.FileSystem.FileExists(strFileName) Then
            FileIO.FileSystem.DeleteFile(strFileName)
        End If

        Call GenerateXML(strFileName)

        Call SaveITRDetails("")

        ' The database copy is made only after the XML file exists and the details are saved, and
        ' only when blnSaveinDB is set.
        If blnSaveinDB = True Then
            clsSaveXMLtoDB = New clsSaveXMLtoDB
            clsSaveXMLtoDB.savefilestoDB("ITR3", strFileName)
        End If

        lblFillFrom.Text = "Data Saved"
        lblFillFrom.ForeColor = Color.Red

    End Sub
    Private Sub PicValidateData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicValidateData.Click
        Call CheckXMLFileForValidation(0)
    End Sub
End Class
