' Loads and manages the entry form for a tax return. Grid handlers add a row when the user tabs
' past the last cell. A return-type handler picks which saved XML file (original, revised,
' intimation or defective) to load into the form. A schedule loader copies advance tax,
' self-assessment tax and TDS/TCS rows for the current assessee and assessment year from the
' database into the tax-paid grids. Every query depends on intAssesseeNo and strAY, which are
' declared outside this class part, so they must be set before these routines run.
Imports BL = NorraVio.TPITRMod1
Imports DB = NorraVio.Connect
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports GenUtility = DITUtility.MyUtility
Imports NorraVio.frmMDIMain

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Dim intM As Int16 = 0
    Dim dtTaxDetails As New DataTable
    Dim dtAssesseeInfo As New DataTable

    ''' <summary>
    ''' Writes a validation message into column 0 of the validation grid. While the grid has fewer
    ''' than 50 rows its size is left alone; from 50 rows on, one row is added before writing. For
    ''' example, at RowCount 50 the grid grows to 51 and row 50 can be written. The caller must pass
    ''' a row index that falls inside the resulting grid.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        If sprValidation_Sheet1.RowCount < 50 Then
        Else
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub

    ''' <summary>
    ''' A validation row counts as linked when its column 1 cell carries a tag. Column 0's tag then
    ''' identifies the tab page to bring forward, so clicking a message takes the user to the page
    ''' that holds the field in question.
    ''' </summary>
    Private Sub sprValidation_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellClick
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            TabControl1.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim c As New Control
            c.Name = sprValidation_Sheet1.Cells(e.Row, 1).Tag
            c.Focus()
        End If
    End Sub
    Public Sub New()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' When the user tabs forward past the end of the sheet, one blank row is inserted at
    ''' NonEmptyRowCount, the index just after the last row holding data. This lets entry continue
    ''' without a fixed row limit. The same pattern repeats for the other schedule grids below.
    ''' </summary>
    Private Sub sprITR2SchdTR_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext = True Then sprITR2SchdTR_Sheet1.AddRows(sprITR2SchdTR_Sheet1.NonEmptyRowCount, 1)
    End Sub
    Private Sub sprTCS_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext = True Then sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1)
    End Sub
    Private Sub sprSchITR2FAA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext = True Then sprSchITR2FAA_Sheet1.AddRows(sprSchITR2FAA_Sheet1.NonEmptyRowCount, 1)

    End Sub
    Private Sub sprITR2SchFAB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext = True Then sprITR2SchFAB_Sheet1.AddRows(sprITR2SchFAB_Sheet1.NonEmptyRowCount, 1)
    End Sub
    Private Sub sprITR2SchFAC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext = True Then sprITR2SchFAC_Sheet1.AddRows(sprITR2SchFAC_Sheet1.NonEmptyRowCount, 1)
    End Sub
    Private Sub sprITR2SchFAD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext = True Then sprITR2SchFAD_Sheet1.AddRows(sprITR2SchFAD_Sheet1.NonEmptyRowCount, 1)
    End Sub
    Private Sub sprITR2SchFAE_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext = True Then sprITR2SchFAE_Sheet1.AddRows(sprITR2SchFAE_Sheet1.NonEmptyRowCount, 1)
    End Sub
    Private Sub sprITR2SchFAF_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext = True Then sprITR2SchFAF_Sheet1.AddRows(sprITR2SchFAF_Sheet1.NonEmptyRowCount, 1)

    End Sub
    ''' <summary>
    ''' Unlike the schedule grids above, these two sheets grow by appending a row at the end
    ''' (RowCount + 1) rather than inserting one after the last filled row.
    ''' </summary>
    Private Sub sprOSOther_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext = True Then sprOSOther_Sheet1.RowCount += 1
    End Sub
    Private Sub sprTDS26QB_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTDS26QB.Advance
        If e.AdvanceNext = True Then sprTDS26QB_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Recomputes the seller TDS total from column 10 of every filled row. The event arguments are
    ''' never read, so FillScheduleTDS can call it with Nothing.
    ''' </summary>
    Private Sub sprTDS26QB_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS26QB.Change

        ' Resets the total first so that repeated change events don't add onto a stale sum.
        txtSellerTDS.Text = 0
        For r As Integer = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            ' Val turns the running text back into a number before each addition. For example,
            ' rows with 500 and 1500 in column 10 give 0, then 500, then 2000.
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + sprTDS26QB_Sheet1.Cells(r, 10).Value
        Next
    End Sub

    ''' <summary>
    ''' Chooses the data source for the form based on the selected return type. If a saved XML file
    ''' for that type exists, it is imported. Otherwise the user is asked whether to keep what is on
    ''' the form or clear it; an original return instead just reports that the data comes from
    ''' computation.
    ''' </summary>
    Private Sub cboReturnType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Each path is built as DBPath, the ITR folder, then the ITR name, assessee number and AY
        ' separated by spaces, plus a one-letter suffix for the variant. For example, the
        ' defective variant for assessee 12 ends in "<ITRName> 12 <AY>D".
        streReturnFile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR" & strITRName & " " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "D"

        ' The paths are assigned before this check, so even while the form is loading the path
        ' variables reflect the current ITR name, assessee and AY. Only the importing and
        ' prompting is skipped during load.
        If blnLoadFormITR = True Then
            Exit Sub
        End If

        If cboReturnType.Text = "Revised" Then
            ' Dir$ returns an empty string when no file matches, so a non-empty result means a
            ' saved copy of this variant exists.
            If Dir$(streReturnFileRevised, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                ' Answering No wipes the form. Answering Yes keeps the current, original data as
                ' the starting point for the revision.
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = vbNo Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            ' Revised and defective returns also fix the return code. All three non-original types
            ' copy the acknowledgement number and date into the receipt fields.
            cboReturnCode.Text = "17-Revised Return-139(5)"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboReturnType.Text = "Rectification" Then
            txtLastName.Focus()
            If Dir$(streReturnFileIntimation, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = vbNo Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            If Dir$(streReturnFileDefective, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = vbNo Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            cboReturnCode.Text = "18-Response to Notice-u/s 139(9)"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        Else
            ' An original return never prompts. It either loads its saved file or leaves the form
            ' as it is, labelled as filled from computation.
            If Dir$(streReturnFile, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFile)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                lblFillFrom.Text = "Fill from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the tax-paid schedules from the database for the current assessee and AY. Advance tax,
    ''' tax paid before self-assessment and SATax rows all go into one grid. TDSDetails rows are
    ''' split across the salary TDS, other TDS, TCS and section 194IA/194IB grids. Afterwards each
    ''' grid's change handler is called so its dependent values are refreshed.
    ''' </summary>
    Private Sub FillScheduleTDS()
        Dim dtTemp As New DataTable
        Dim rOSDPS As Integer
        Dim tRowIndex As Integer
        'Advance Tax Data ##############################################################
        Dim rSalary As Integer
        Dim rOthSources As Integer
        Dim rSal, rOth As Integer
        Dim dtSATax As New DataTable
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dtTemp = DB.GetTable(strsql)
        rOSDPS = 0

        ' tRowIndex is shared by all three tax sources, so self-assessment and SATax rows are
        ' written after the advance tax rows in the same grid instead of overwriting them.
        tRowIndex = 0
        For rSalary = 0 To dtTemp.Rows.Count - 1
            ' The grid grows by one row only when the write index has reached its current size.
            ' Rows that already exist are reused.
            If tRowIndex < sprAdvanceTax_Sheet1.RowCount Then
            Else
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            ' Challans with a zero or non-numeric amount are skipped and don't consume a grid row.
            ' For example, two advance tax rows where one has amount 0 fill only grid row 0, and
            ' the next source starts at row 1.
            If Val(dtTemp.Rows(rSalary).Item("ChallanAmount").ToString) > 0 Then
                sprAdvanceTax_Sheet1.Cells(tRowIndex, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(tRowIndex, 1).Text = dtTemp.Rows(rSalary).Item("BSRCode").ToString
                sprAdvanceTax_Sheet1.Cells(tRowIndex, 2).Text = dtTemp.Rows(rSalary).Item("ChallanDate").ToString
                sprAdvanceTax_Sheet1.Cells(tRowIndex, 3).Text = dtTemp.Rows(rSalary).Item("ChallanNo").ToString
                sprAdvanceTax_Sheet1.Cells(tRowIndex, 4).Value = Val(dtTemp.Rows(rSalary).Item("ChallanAmount").ToString)
                tRowIndex = tRowIndex + 1
            End If
        Next
        ' Rows from this table are written with the label "SA Tax" and no amount filter, reading
        ' DateOfPayment and ChallanSrNo instead of the challan columns used above.
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " _
               & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dtTemp = DB.GetTable(strsql)

        'Self-Assessment Data ##########################################################
        For rSalary = 0 To dtTemp.Rows.Count - 1
            If tRowIndex < sprAdvanceTax_Sheet1.RowCount Then
            Else
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(tRowIndex, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(tRowIndex, 1).Text = dtTemp.Rows(rSalary).Item("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(tRowIndex, 2).Text = dtTemp.Rows(rSalary).Item("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(tRowIndex, 3).Text = dtTemp.Rows(rSalary).Item("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(tRowIndex, 4).Value = Val(dtTemp.Rows(rSalary).Item("Amount").ToString)
            tRowIndex = tRowIndex + 1
        Next

        'TAX paid During SAccount
        dtSATax = New DataTable
        ' SATax rows use the same column names and the same "SA Tax" label as the previous table,
        ' so both land in the grid in the same layout.
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dtSATax = DB.GetTable(strsql)
        For rOthSources = 0 To dtSATax.Rows.Count - 1
            If tRowIndex < sprAdvanceTax_Sheet1.RowCount Then
            Else
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(tRowIndex, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(tRowIndex, 1).Text = dtSATax.Rows(rOthSources).Item("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(tRowIndex, 2).Text = dtSATax.Rows(rOthSources).Item("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(tRowIndex, 3).Text = dtSATax.Rows(rOthSources).Item("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(tRowIndex, 4).Value = Val(dtSATax.Rows(rOthSources).Item("Amount").ToString)
            tRowIndex = tRowIndex + 1
        Next
        ' Calls the grid's change handler directly, with a synthetic event at cell 0,0, as if the
        ' user had edited the grid.
        sprAdvanceTax_Change(New Object, New ChangeEventArgs(New SpreadView(sprAdvanceTax), 0, 0))
        strsql = "select * from TDSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTemp.Clear()
        dtTemp = New DataTable
        dtTemp = DB.GetTable(strsql)
        ' Each of the four target grids has its own write index. rSal (TCS) and rOth (194IA/194IB)
        ' start at 0 as fresh locals.
        rOthSources = 0 : rSalary = 0
        If dtTemp.Rows.Count > 0 Then
            For rOSDPS = 0 To dtTemp.Rows.Count - 1
                ' For every source row, each of the four grids is given room at its own current
                ' index, whichever grid the row actually goes to.
                If rSalary < sprTDS16_Sheet1.RowCount Then
                Else
                    sprTDS16_Sheet1.RowCount += 1
                End If
                If rOthSources < sprTDS16A_Sheet1.RowCount Then
                Else
                    sprTDS16A_Sheet1.RowCount += 1
                End If
                If rSal < sprTCS_Sheet1.RowCount Then
                Else
                    sprTCS_Sheet1.RowCount += 1
                End If
                If rOth < sprTDS26QB_Sheet1.RowCount Then
                Else
                    sprTDS26QB_Sheet1.RowCount += 1
                End If
                ' Salary TDS is picked by an exact match on the Description text and takes
                ' priority over the TDSTCS flag.
                If dtTemp.Rows(rOSDPS).Item("Description").ToString = "from Salary" Then
                    sprTDS16_Sheet1.Cells(rSalary, 0).Text = dtTemp.Rows(rOSDPS).Item("DeductorTAN").ToString
                    sprTDS16_Sheet1.Cells(rSalary, 1).Text = dtTemp.Rows(rOSDPS).Item("DeductorName").ToString
                    sprTDS16_Sheet1.Cells(rSalary, 2).Text = dtTemp.Rows(rOSDPS).Item("AmountPaid").ToString 'Input Amount
                    sprTDS16_Sheet1.Cells(rSalary, 3).Text = dtTemp.Rows(rOSDPS).Item("TaxDeducted").ToString  'Input Amount
                    rSalary = rSalary + 1
                Else
                    ' Among non-salary rows, a TDSTCS value of "TCS" sends the row to the TCS grid
                    ' with amount paid, tax collected and amount claimed.
                    If dtTemp.Rows(rOSDPS).Item("TDSTCS").ToString = "TCS" Then
                        sprTCS_Sheet1.Cells(rSal, 0).Text = dtTemp.Rows(rOSDPS).Item("DeductorTAN").ToString
                        sprTCS_Sheet1.Cells(rSal, 1).Text = dtTemp.Rows(rOSDPS).Item("DeductorName").ToString
                        sprTCS_Sheet1.Cells(rSal, 2).Text = Val(dtTemp.Rows(rOSDPS).Item("AmountPaid").ToString)
                        sprTCS_Sheet1.Cells(rSal, 3).Text = Val(dtTemp.Rows(rOSDPS).Item("TaxDeducted").ToString)
                        sprTCS_Sheet1.Cells(rSal, 4).Text = Val(dtTemp.Rows(rOSDPS).Item("AmountClaimed").ToString)
                        rSal = rSal + 1
                    Else
                        ' Only these two exact Description strings go to the property/rent grid.
                        ' Any other non-salary, non-TCS row falls through to the other-TDS grid
                        ' below.
                        If dtTemp.Rows(rOSDPS).Item("Description").ToString = "Rent Paid by Ind/HUF u/s 194IB" Or dtTemp.Rows(rOSDPS).Item("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                            sprTDS26QB_Sheet1.Cells(rOth, 1).Text = dtTemp.Rows(rOSDPS).Item("DeductorTAN").ToString
                            sprTDS26QB_Sheet1.Cells(rOth, 2).Text = dtTemp.Rows(rOSDPS).Item("DeductorName").ToString
                            sprTDS26QB_Sheet1.Cells(rOth, 3).Text = dtTemp.Rows(rOSDPS).Item("CertificateNo").ToString
                            sprTDS26QB_Sheet1.Cells(rOth, 5).Text = Val(dtTemp.Rows(rOSDPS).Item("AmountBroughtfd").ToString)
                            ' The deducted year is filled only when an amount was brought forward
                            ' from an earlier year. Otherwise column 4 is left as it was.
                            If Val(dtTemp.Rows(rOSDPS).Item("AmountBroughtfd").ToString) > 0 Then
                                sprTDS26QB_Sheet1.Cells(rOth, 4).Text = dtTemp.Rows(rOSDPS).Item("DeductedYear").ToString
                            End If
                            ' A non-empty TDSFor marks tax credited to another PAN. Those rows
                            ' fill the other-person columns (income 7, tax 8, PAN 9); self rows
                            ' put the tax in column 6 instead.
                            If Trim(dtTemp.Rows(rOSDPS).Item("TDSFor").ToString) <> "" Then
                                sprTDS26QB_Sheet1.Cells(rOth, 0).Text = "O - Other PAN"
                                sprTDS26QB_Sheet1.Cells(rOth, 7).Text = Val(dtTemp.Rows(rOSDPS).Item("OthIncome").ToString)
                                sprTDS26QB_Sheet1.Cells(rOth, 8).Text = Val(dtTemp.Rows(rOSDPS).Item("TaxDeducted").ToString)
                                sprTDS26QB_Sheet1.Cells(rOth, 9).Text = dtTemp.Rows(rOSDPS).Item("OthPAN").ToString
                                sprTDS26QB_Sheet1.Cells(rOth, 10).Text = Val(dtTemp.Rows(rOSDPS).Item("AmountClaimed").ToString)
                                sprTDS26QB_Sheet1.Cells(rOth, 14).Text = dtTemp.Rows(rOSDPS).Item("AmountCarryfd").ToString
                            Else
                                sprTDS26QB_Sheet1.Cells(rOth, 0).Text = "S - Self"
                                sprTDS26QB_Sheet1.Cells(rOth, 6).Text = Val(dtTemp.Rows(rOSDPS).Item("TaxDeducted").ToString)
                                sprTDS26QB_Sheet1.Cells(rOth, 10).Text = Val(dtTemp.Rows(rOSDPS).Item("AmountClaimed").ToString)
                                sprTDS26QB_Sheet1.Cells(rOth, 14).Text = dtTemp.Rows(rOSDPS).Item("AmountCarryfd").ToString
                            End If
                            rOth = rOth + 1
                        Else
                            ' This grid uses the same column layout and self/other-PAN split as
                            ' the property/rent grid above.
                            sprTDS16A_Sheet1.Cells(rOthSources, 1).Text = dtTemp.Rows(rOSDPS).Item("DeductorTAN").ToString
                            sprTDS16A_Sheet1.Cells(rOthSources, 2).Text = dtTemp.Rows(rOSDPS).Item("DeductorName").ToString
                            sprTDS16A_Sheet1.Cells(rOthSources, 3).Text = dtTemp.Rows(rOSDPS).Item("CertificateNo").ToString
                            sprTDS16A_Sheet1.Cells(rOthSources, 5).Text = Val(dtTemp.Rows(rOSDPS).Item("AmountBroughtfd").ToString)
                            If Val(dtTemp.Rows(rOSDPS).Item("AmountBroughtfd").ToString) > 0 Then
                                sprTDS16A_Sheet1.Cells(rOthSources, 4).Text = dtTemp.Rows(rOSDPS).Item("DeductedYear").ToString
                            End If
                            If Trim(dtTemp.Rows(rOSDPS).Item("TDSFor").ToString) <> "" Then
                                sprTDS16A_Sheet1.Cells(rOthSources, 0).Text = "O - Other PAN"
                                sprTDS16A_Sheet1.Cells(rOthSources, 7).Text = Val(dtTemp.Rows(rOSDPS).Item("OthIncome").ToString)
                                sprTDS16A_Sheet1.Cells(rOthSources, 8).Text = Val(dtTemp.Rows(rOSDPS).Item("TaxDeducted").ToString)
                                sprTDS16A_Sheet1.Cells(rOthSources, 9).Text = dtTemp.Rows(rOSDPS).Item("OthPAN").ToString
                                sprTDS16A_Sheet1.Cells(rOthSources, 10).Text = Val(dtTemp.Rows(rOSDPS).Item("AmountClaimed").ToString)
                                sprTDS16A_Sheet1.Cells(rOthSources, 14).Text = dtTemp.Rows(rOSDPS).Item("AmountCarryfd").ToString
                            Else
                                sprTDS16A_Sheet1.Cells(rOthSources, 0).Text = "S - Self"
                                sprTDS16A_Sheet1.Cells(rOthSources, 6).Text = Val(dtTemp.Rows(rOSDPS).Item("TaxDeducted").ToString)
                                sprTDS16A_Sheet1.Cells(rOthSources, 10).Text = Val(dtTemp.Rows(rOSDPS).Item("AmountClaimed").ToString)
                                sprTDS16A_Sheet1.Cells(rOthSources, 14).Text = dtTemp.Rows(rOSDPS).Item("AmountCarryfd").ToString
                            End If
                            rOthSources = rOthSources + 1
                        End If
                    End If
                End If
            Next
        End If
        ' After every row is placed, each grid's change handler runs once with a synthetic event
        ' so values derived from the grids reflect the loaded data.
        sprTDS16_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object, New ChangeEventArgs(New SpreadView(sprTCS), 0, 0))
        sprAdvanceTax_Change(New Object, New ChangeEventArgs(New SpreadView(sprAdvanceTax), 0, 0))
        ' Nothing is passed because this handler ignores its arguments. It only re-sums column 10
        ' into the seller TDS box.
        sprTDS26QB_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Rebuilds the form from the computation data in the database, showing a wait cursor while it
    ''' runs.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.Click
        Me.Cursor = Cursors.WaitCursor

        ' The form is cleared first so rows from earlier data don't mix with the newly filled
        ' ones.
        ClearForm()

        ' Fill the Data from Computation
        FillFromDataBase_Bank_Sal_HP_OS()
        Me.Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
    End Sub

End Class
