' Fills the report preview and the IT_TablePrint store from the return form's grids and text
' boxes, and keeps a few derived totals, tooltips and links in step with user input. The preview
' methods copy small grids cell by cell into named text fields of ReportToPreview. They also bind
' each schedule's subreport to the IT_TablePrint rows for the current assessee and assessment
' year, picked by a Description tag. The SaveTablePrint methods write rows under the same tags, so
' a save must run before a preview for the subreports to show current grid data. The methods share
' form-level state: strsql, intAssesseeNo, strAY, Connect and ReportToPreview.
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Private Sub PreviewPage11()
        ' With Resume Next, a missing report field or a bad cell only skips that one statement,
        ' and the rest of the page is still filled.
        On Error Resume Next
        ' The spouse section and its grid are sent to the report only when the combo reads exactly
        ' "Yes". Otherwise those fields keep whatever the report already holds.
        If Me.cboSch5A.Text = "Yes" Then
            SetCrText(ReportToPreview, "txtsch5ANameofSpouse", sprITR2Sch5A_Sheet1.Cells(0, 2).Text)
            SetCrText(ReportToPreview, "txtsch5APANofSpouse", sprITR2Sch5A_Sheet1.Cells(1, 2).Text)

            ' Grid rows start at 3 because rows 0 and 1 hold the spouse's name and PAN. Data
            ' columns start at 2.
            For r As Integer = 3 To sprITR2Sch5A_Sheet1.NonEmptyRowCount - 1
                For c As Integer = 2 To sprITR2Sch5A_Sheet1.NonEmptyColumnCount - 1
                    ' The field name is built from offsets: row r maps to r-2 and column c maps to
                    ' c-1. For example, cell (3,2) fills "txtSch5A11" and cell (4,3) fills
                    ' "txtSch5A22". Val turns a blank or non-numeric cell into 0.
                    SetCrText(ReportToPreview, "txtSch5A" & (r - 2).ToString & (c - 1).ToString, Val(sprITR2Sch5A_Sheet1.Cells(r, c).Value))
                Next
            Next
        End If

        ' Schedule AL values are read from fixed cells in column 5. Rows 4 and 5 are skipped, so
        ' inserting or moving a grid row shifts every field below it.
        SetCrText(ReportToPreview, "txtLand", sprSchAL_Sheet1.Cells(2, 5).Text)
        SetCrText(ReportToPreview, "txtBuilding", sprSchAL_Sheet1.Cells(3, 5).Text)
        SetCrText(ReportToPreview, "txtBankDeposit", sprSchAL_Sheet1.Cells(6, 5).Text)
        SetCrText(ReportToPreview, "txtShares", sprSchAL_Sheet1.Cells(7, 5).Text)
        SetCrText(ReportToPreview, "txtInsurance", sprSchAL_Sheet1.Cells(8, 5).Text)
        SetCrText(ReportToPreview, "txtLoan", sprSchAL_Sheet1.Cells(9, 5).Text)
        SetCrText(ReportToPreview, "txtCash", sprSchAL_Sheet1.Cells(10, 5).Text)
        SetCrText(ReportToPreview, "txtJewellery", sprSchAL_Sheet1.Cells(11, 5).Text)
        SetCrText(ReportToPreview, "txtArt", sprSchAL_Sheet1.Cells(12, 5).Text)
        SetCrText(ReportToPreview, "txtVehicle", sprSchAL_Sheet1.Cells(13, 5).Text)
        SetCrText(ReportToPreview, "txtSheduleALTotal", sprSchAL_Sheet1.Cells(14, 5).Text)
        SetCrText(ReportToPreview, "txtLiability", sprSchAL_Sheet1.Cells(15, 5).Text)


    End Sub
    Private Sub PreviewScheduleIT()
        On Error Resume Next
        ' Inline fields are filled only when the grid has fewer than 6 non-empty rows. With 6 or
        ' more rows, only the subreport bound below carries the data.
        If sprAdvanceTax_Sheet1.NonEmptyRowCount < 6 Then
            For j As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                ' Each field name is "txtIT" followed by the 1-based row and the column. For
                ' example, row 0, column 3 fills "txtIT13".
                SetCrText(ReportToPreview, "txtIT" & (j + 1).ToString & "1", sprAdvanceTax_Sheet1.Cells(j, 1).Text)
                SetCrText(ReportToPreview, "txtIT" & (j + 1).ToString & "2", sprAdvanceTax_Sheet1.Cells(j, 2).Text)
                SetCrText(ReportToPreview, "txtIT" & (j + 1).ToString & "3", sprAdvanceTax_Sheet1.Cells(j, 3).Text)
                SetCrText(ReportToPreview, "txtIT" & (j + 1).ToString & "4", sprAdvanceTax_Sheet1.Cells(j, 4).Text)
            Next
        End If
        Dim Table_Print As DataTable
        Table_Print = New Data.DataTable

        ' AY has single quotes doubled so it stays inside its SQL string literal. Description 'IT'
        ' must match the tag that SaveTablePrintIT writes.
        strsql = "SELECT  * from IT_TablePrint Where AssesseeNo = " & intAssesseeNo.ToString & " And AY  ='" & strAY.ToString.Replace("'", "''") & "'   AND Description='IT'"

        Table_Print = Connect.GetTable(strsql)

        ' This runs regardless of the row count, so the "IT" subreport always gets the stored
        ' rows. That includes an empty table when nothing has been saved.
        DirectCast(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).Subreports("IT").SetDataSource(Table_Print)

    End Sub
    Private Sub PreviewScheduleTDS1()
        On Error Resume Next
        ' Inline TDS1 fields are used only for fewer than 3 non-empty rows.
        If sprTDS16_Sheet1.NonEmptyRowCount < 3 Then
            For j As Integer = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
                For k As Integer = 0 To sprTDS16_Sheet1.NonEmptyColumnCount - 1
                    ' Blank cells are skipped, so their report fields keep their prior value. Cell
                    ' (1,2) fills "txtTDS123", from the 1-based row and column.
                    If sprTDS16_Sheet1.Cells(j, k).Text <> "" Then SetCrText(ReportToPreview, "txtTDS1" & (j + 1).ToString & (k + 1).ToString, sprTDS16_Sheet1.Cells(j, k).Value)
                Next
            Next
        End If
        Dim Table_Print As DataTable
        Table_Print = New Data.DataTable

        strsql = "SELECT  * from IT_TablePrint as TablePrint  Where AssesseeNo = " & intAssesseeNo.ToString & " And AY  ='" & strAY.ToString.Replace("'", "''") & "'  AND Description='TDS1'"

        Table_Print = Connect.GetTable(strsql)

        ' OpenSubreport is used here, while the IT and TCS previews use the Subreports collection.
        ' Either way, the subreport name must exist in the loaded report.
        DirectCast(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).OpenSubreport("TDS1").SetDataSource(Table_Print)

    End Sub
    Private Sub PreviewScheduleTDS2()
        On Error Resume Next
        ' Same layout as the TDS1 preview, but for the second TDS grid, with field prefix
        ' "txtTDS2" and tag 'TDS2'.
        If sprTDS16A_Sheet1.NonEmptyRowCount < 3 Then
            For j As Integer = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
                For k As Integer = 0 To sprTDS16A_Sheet1.NonEmptyColumnCount - 1
                    If sprTDS16A_Sheet1.Cells(j, k).Text <> "" Then SetCrText(ReportToPreview, "txtTDS2" & (j + 1).ToString & (k + 1).ToString, sprTDS16A_Sheet1.Cells(j, k).Value)
                Next
            Next
        End If
        Dim Table_Print As DataTable
        Table_Print = New Data.DataTable

        strsql = "SELECT  * from IT_TablePrint as TablePrint  Where AssesseeNo = " & intAssesseeNo.ToString & " And AY  ='" & strAY.ToString.Replace("'", "''") & "'  AND Description='TDS2'"

        Table_Print = Connect.GetTable(strsql)

        DirectCast(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).OpenSubreport("TDS2").SetDataSource(Table_Print)

    End Sub
    Private Sub PreviewScheduleTCS()
        On Error Resume Next
        ' TCS follows the same rule: inline fields are filled only for fewer than 3 rows, and the
        ' "TCS" subreport is bound to rows tagged 'TCS'.
        If sprTCS_Sheet1.NonEmptyRowCount < 3 Then
            For j As Integer = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                For k As Integer = 0 To sprTCS_Sheet1.NonEmptyColumnCount - 1
                    If sprTCS_Sheet1.Cells(j, k).Text <> "" Then SetCrText(ReportToPreview, "txtTCS" & (j + 1).ToString & (k + 1).ToString, sprTCS_Sheet1.Cells(j, k).Value)
                Next
            Next
        End If
        Dim Table_Print As DataTable
        Table_Print = New Data.DataTable

        strsql = "SELECT  * from IT_TablePrint Where AssesseeNo = " & intAssesseeNo.ToString & " And AY  ='" & strAY.ToString.Replace("'", "''") & "'   AND Description='TCS'"

        Table_Print = Connect.GetTable(strsql)

        DirectCast(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).Subreports("TCS").SetDataSource(Table_Print)
    End Sub
    Private Sub SaveTablePrintIT()
        ' Any error jumps to L1, which shows the message and resumes at L0 to exit. Rows after the
        ' failing one are not built, and the update call is not reached.
        On Error GoTo L1
        Dim Table_Print As New DataTable
        Dim drw As DataRow
        Dim i As Integer, id As Long

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY.ToString.Replace("'", "''") & "' and Description='IT'"

        ' The table is loaded with the existing rows for this assessee, year and tag. New rows are
        ' appended to it, and it is handed back to Connect.UpdateDataSet with the same query.
        Table_Print = Connect.GetTable(strsql)

        ' One row is added for each non-empty grid row. An empty grid adds nothing, but the update
        ' still runs.
        For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            id = Val(sprAdvanceTax_Sheet1.Cells(i, 0).Value)
            drw = Table_Print.NewRow
            drw("AssesseeNo") = intAssesseeNo.ToString
            drw("AY") = strAY.ToString
            drw("Description") = "IT"
            ' IT copies grid columns 1 to 4. Col4 goes through Val, so a blank amount is stored as
            ' 0 and not as empty text.
            drw("Col1") = sprAdvanceTax_Sheet1.Cells(i, 1).Text
            drw("Col2") = sprAdvanceTax_Sheet1.Cells(i, 2).Text
            drw("Col3") = sprAdvanceTax_Sheet1.Cells(i, 3).Text
            drw("Col4") = Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
            Table_Print.Rows.Add(drw)
        Next
        Connect.UpdateDataSet(strsql, Table_Print)
L0:
        Exit Sub
L1:
        MsgBox("Error at frmITR3 : SaveTablePrintIT " & vbNewLine & Err.Description, vbInformation)
        Resume L0
    End Sub
    Private Sub SaveTablePrintTDS1()
        On Error GoTo L1
        Dim Table_Print As New DataTable
        Dim drw As DataRow
        Dim i As Integer, id As Long

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY.ToString.Replace("'", "''") & "' and Description='TDS1'"

        Table_Print = Connect.GetTable(strsql)

        For i = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            id = Val(sprTDS16_Sheet1.Cells(i, 0).Value)
            drw = Table_Print.NewRow
            drw("AssesseeNo") = intAssesseeNo.ToString
            drw("AY") = strAY.ToString
            drw("Description") = "TDS1"
            ' TDS1 takes grid columns 0 to 3, unlike IT, which starts at 1. Col3 and Col4 are
            ' numeric via Val.
            drw("Col1") = sprTDS16_Sheet1.Cells(i, 0).Text
            drw("Col2") = sprTDS16_Sheet1.Cells(i, 1).Text
            drw("Col3") = Val(sprTDS16_Sheet1.Cells(i, 2).Value)
            drw("Col4") = Val(sprTDS16_Sheet1.Cells(i, 3).Value)
            Table_Print.Rows.Add(drw)
        Next
        Connect.UpdateDataSet(strsql, Table_Print)
L0:
        Exit Sub
L1:
        MsgBox("Error at frmITR3 : SaveTablePrintTDS1 " & vbNewLine & Err.Description, vbInformation)
        Resume L0
    End Sub
    Private Sub SaveTablePrintTDS2()
        On Error GoTo L1
        Dim Table_Print As New DataTable
        Dim drw As DataRow
        Dim i As Integer, id As Long

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY.ToString.Replace("'", "''") & "' and Description='TDS2'"

        Table_Print = Connect.GetTable(strsql)

        For i = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            id = Val(sprTDS16A_Sheet1.Cells(i, 0).Value)
            drw = Table_Print.NewRow
            drw("AssesseeNo") = intAssesseeNo.ToString
            drw("AY") = strAY.ToString
            drw("Description") = "TDS2"
            ' TDS2 stores nine columns. The first four are kept as text, and the last five pass
            ' through Val, so blanks become 0.
            drw("Col1") = sprTDS16A_Sheet1.Cells(i, 0).Text
            drw("Col2") = sprTDS16A_Sheet1.Cells(i, 1).Text
            drw("Col3") = sprTDS16A_Sheet1.Cells(i, 2).Text
            drw("Col4") = sprTDS16A_Sheet1.Cells(i, 3).Text
            drw("Col5") = Val(sprTDS16A_Sheet1.Cells(i, 4).Value)
            drw("Col6") = Val(sprTDS16A_Sheet1.Cells(i, 5).Value)
            drw("Col7") = Val(sprTDS16A_Sheet1.Cells(i, 6).Value)
            drw("Col8") = Val(sprTDS16A_Sheet1.Cells(i, 7).Value)
            drw("Col9") = Val(sprTDS16A_Sheet1.Cells(i, 8).Value)
            Table_Print.Rows.Add(drw)
        Next
        Connect.UpdateDataSet(strsql, Table_Print)
L0:
        Exit Sub
L1:
        MsgBox("Error at frmITR3 : SaveTablePrintTDS2 " & vbNewLine & Err.Description, vbInformation)
        Resume L0
    End Sub
    Private Sub SaveTablePrintTCS()
        On Error GoTo L1
        Dim Table_Print As New DataTable
        Dim drw As DataRow
        Dim i As Integer, id As Long

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY.ToString.Replace("'", "''") & "' and Description='TCS'"

        Table_Print = Connect.GetTable(strsql)

        For i = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            id = Val(sprTCS_Sheet1.Cells(i, 0).Value)
            drw = Table_Print.NewRow
            drw("AssesseeNo") = intAssesseeNo.ToString
            drw("AY") = strAY.ToString
            drw("Description") = "TCS"
            ' TCS copies columns 1 to 5. The last three are numeric.
            drw("Col1") = sprTCS_Sheet1.Cells(i, 1).Text
            drw("Col2") = sprTCS_Sheet1.Cells(i, 2).Text
            drw("Col3") = Val(sprTCS_Sheet1.Cells(i, 3).Value)
            drw("Col4") = Val(sprTCS_Sheet1.Cells(i, 4).Value)
            drw("Col5") = Val(sprTCS_Sheet1.Cells(i, 5).Value)
            Table_Print.Rows.Add(drw)
        Next
        Connect.UpdateDataSet(strsql, Table_Print)
L0:
        Exit Sub
L1:
        MsgBox("Error at frmITR3 : SaveTablePrintTCS " & vbNewLine & Err.Description, vbInformation)
        Resume L0
    End Sub
    Private Sub SaveTablePrintBankAccount()
        On Error GoTo L1
        Dim Table_Print As New DataTable
        Dim drw As DataRow
        Dim i As Integer, id As Long


        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY.ToString.Replace("'", "''") & "' and Description='BankAccount'"


        Table_Print = Connect.GetTable(strsql)
        ' The main account typed into the form's text boxes is always added first, even if those
        ' boxes are empty. Only this row gets a Col5 value.
        drw = Table_Print.NewRow
        drw("AssesseeNo") = intAssesseeNo.ToString
        drw("AY") = strAY.ToString
        drw("Description") = "BankAccount"
        drw("Col1") = txtIFSC.Text
        drw("Col2") = txtBankName.Text
        drw("Col3") = txtBankAcNumber.Text
        drw("Col4") = cboAccType.Text
        ' A fixed marker character is stored in Col5 of the main account row. Rows from the grid
        ' below leave Col5 unset.
        drw("Col5") = "ü"
        Table_Print.Rows.Add(drw)
        ' Each further account comes from grid columns 0 to 3, stored as text.
        For i = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            id = Val(sprSchBA_Sheet1.Cells(i, 0).Value)
            drw = Table_Print.NewRow
            drw("AssesseeNo") = intAssesseeNo.ToString
            drw("AY") = strAY.ToString
            drw("Description") = "BankAccount"
            drw("Col1") = sprSchBA_Sheet1.Cells(i, 0).Text
            drw("Col2") = sprSchBA_Sheet1.Cells(i, 1).Text
            drw("Col3") = sprSchBA_Sheet1.Cells(i, 2).Text
            drw("Col4") = sprSchBA_Sheet1.Cells(i, 3).Text
            Table_Print.Rows.Add(drw)
        Next
        Connect.UpdateDataSet(strsql, Table_Print)
L0:
        Exit Sub
L1:
        MsgBox("Error at frmITR3 : SaveTablePrintBankAccount " & vbNewLine & Err.Description, vbInformation)
        Resume L0
    End Sub
    ''' <summary>
    ''' Three text boxes share this handler, so editing any of them recomputes the sum. Val maps
    ''' blank or non-numeric text to 0. For example, "1000", "250" and "" give 1250.
    ''' </summary>
    Private Sub txtTotalTDS16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTDS16.TextChanged, txtTDS16A.TextChanged, txtSellerTDS.TextChanged
        Me.txtTDSPaid.Text = Val(Me.txtTotalTDS16.Text) + Val(Me.txtTDS16A.Text) + Val(Me.txtSellerTDS.Text)
    End Sub

    Private Sub txtTotalTCS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTCS.TextChanged
        ' The value is copied through Val, so non-numeric text shows as 0.
        Me.txtTCSPaid.Text = Val(Me.txtTotalTCS.Text)
    End Sub


    Private Sub sprTCS_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTCS.CellClick

    End Sub

    Private Sub PicFillFrmComputation_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.MouseEnter
        ' The tooltip text is set each time the pointer enters. Each string names the function key
        ' shown to the user.
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub
    Private Sub PicGenerateXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicGenerateXML.MouseEnter
        ToolTip1.SetToolTip(PicGenerateXML, "Generate XML [F6]")
    End Sub

    Private Sub PicImportXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicImportXML.MouseEnter
        ToolTip1.SetToolTip(PicImportXML, "Import XML File [F10]")
    End Sub

    Private Sub PicNonEReturnAckno_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.MouseEnter
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]")
    End Sub

    Private Sub PicPreview_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPreview.MouseEnter
        ToolTip1.SetToolTip(PicPreview, "Preview [F8]")
    End Sub
    Private Sub PicPrint_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPrint.MouseEnter
        ToolTip1.SetToolTip(PicPrint, "Print [F9]")
    End Sub
    Private Sub PicSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSave.MouseEnter
        ' The tooltip shows the current DBPath followed by the ITR folder.
        ToolTip1.SetToolTip(PicSave, "Data Saved in ( " & DBPath & "\ITR) [F3]")
    End Sub
    Private Sub PicUploadReturn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicUploadReturn.MouseEnter
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub
    Private Sub PicValidateData_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicValidateData.MouseEnter
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub
    Private Sub picValidateXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picValidateXML.MouseEnter
        ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub
    Private Sub rdoYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoYes.CheckedChanged
        ' CheckedChanged fires on both checking and unchecking. This handler enables the
        ' representative fields in either case.
        Me.txtReprName.Enabled = True
        Me.txtReprAddress.Enabled = True
        Me.mskReprPAN.Enabled = True
    End Sub
    Private Sub PicDSC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicDSC.Click
        ' The utility is launched only if it sits next to the executable. Process.Start then opens
        ' it with whatever program is associated with that file type.
        If System.IO.File.Exists(Application.StartupPath & "\DSC_MGMT_UTILITY.jar") Then
            Process.Start(Application.StartupPath & "\DSC_MGMT_UTILITY.jar")
        End If
    End Sub
    Private Sub lblDSCUseManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDSCUseManual.Click
        ' Opens a fixed online user manual with the system's default handler for the address.
        Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")
    End Sub

    Private Sub Label112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label112.Click
        ' Opens the fixed online validation-rules document in the same way.
        Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-3/ITR3_Rules_AY_2015-16_V1.2.pdf")
    End Sub
    Private Sub txtAggregateLiability_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAggregateLiability.TextChanged
        ' This runs only when the aggregate liability changes. A change to taxes paid alone does
        ' not trigger it.
        If Val(Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)) > 0 Then
            ' A positive difference is tax payable, and the refund is zeroed. For example,
            ' liability 12345 and paid 10000 give 2345, which is passed to RoundNumberToNearest10
            ' and then Math.Round.
            txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)))
            txtRefund.Text = 0

        Else
            ' A zero or negative difference goes here, and the refund is paid minus liability. For
            ' example, liability 8000 and paid 10000 give a refund of 2000 before rounding. Equal
            ' amounts give a refund of 0.
            txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text)))
            txtTaxPayable.Text = 0

        End If
    End Sub
    Private Sub sprPTI_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPTI.Advance
        ' AdvanceNext is true when the user moves forward past the last cell. One row is then
        ' inserted at index NonEmptyRowCount, right after the last row holding data.
        If e.AdvanceNext = True Then
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

End Class
