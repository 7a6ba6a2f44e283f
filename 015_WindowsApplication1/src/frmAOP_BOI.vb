''' <summary>
''' Edits the AOP/BOI settings and member share grid for the current assessee and year, loading them
''' from the AOPBOIConfig and AOPIncomeAllocation tables and writing them back. Load sets up the
''' grid's combo columns and calls LoadAOPDetails. As cells are edited, the Change handler keeps
''' each row's total and the footer totals in step. Picking a "Name | PAN" entry in the member
''' column fills that member's details from AssesseeInfo. OK replaces both tables' rows for the
''' assessee and year by delete-then-insert, copies two flags into frmTaxDetail and asks it to
''' recalculate, then checks the shares before closing. The handlers share module state such as
''' intAssesseeNo, strAY, StrSql, blnIsMySql and activeSpread.
''' </summary>
Public Class frmAOP_BOI
    Private Sub frmAOPBOIConfiguration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caption is built from the shared year, assessee name and status values, so it shows
        ' whichever assessee is currently selected.
        Me.Text = "TaxPro IT - AOP/BOI Configuration" & " - " & "A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"
        TextBackColor(Me.Panel1)
        TextBackColor(Me.btnCancel)
        TextBackColor(Me.btnOk)
        TextBackColor(Me.btnCopyData)

        'Adding State List In Spread..............
        Dim stateType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' Column 5 holds the member's state; LoadAOPDetails and the member lookup write plain text
        ' into this same column, so saved values should match an item of arrStateList to show as a
        ' list choice.
        stateType.Items = arrStateList
        Me.sprDetail_Sheet1.Columns(5).CellType = stateType

        SetSpreadAlternatingRowColor(Me.sprDetail_Sheet1)
        'Fill AOP/BOI details
        LoadAOPDetails(strAY)

        ' The member list follows the group chosen on the assessee index form; "All" lists every
        ' assessee in AssesseeInfo.
        If frmAssesseeIndex.cboGroup.Text = "All" Then
            StrSql = "Select AssesseeName,PAN from AssesseeInfo"
        Else
            Dim strGroup As String = frmAssesseeIndex.cboGroup.Text
            ' A backslash is doubled only for MySQL, which reads it as an escape character inside
            ' string literals; single quotes are doubled for both backends.
            If blnIsMySql Then strGroup = strGroup.Replace("\", "\\")
            strGroup = strGroup.Replace("'", "''")
            StrSql = "Select AssesseeName,PAN from AssesseeInfo where Assessee_Group='" & strGroup & "'"
        End If

        Dim dtAssesseeName As DataTable = GetTable(StrSql)

        ' With no matching assessees the bound is -1, which in VB gives an empty array and an
        ' empty drop-down.
        Dim arrMember(dtAssesseeName.Rows.Count - 1) As String
        For i As Int16 = 0 To dtAssesseeName.Rows.Count - 1
            ' Each item is "Name | PAN"; ComboCloseUp relies on this " | " separator to split the
            ' choice back into the name and PAN columns.
            arrMember(i) = dtAssesseeName.Rows(i)("AssesseeName").ToString + " | " + dtAssesseeName.Rows(i)("PAN").ToString
        Next
        Dim MemberNameType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        With MemberNameType
            .Items = arrMember
            .ListOffset = 0
            .ListWidth = 0
            .MaxDrop = 10
            ' Editable lets the user type a name that is not in the list; such text has no "|", so
            ' ComboCloseUp leaves the row's other cells alone.
            .Editable = True
        End With
        Me.sprDetail_Sheet1.Columns(0).CellType = MemberNameType

        Me.sprDetail.Focus()
        sprDetail_Sheet1.SetActiveCell(0, 0)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Any runtime error jumps to ErrHandler, which logs and reports it and leaves the form
        ' open; steps already done, such as the deletes, stay done.
        On Error GoTo ErrHandler

        'AOPBOIConfig Table----------------------------

        StrSql = "Delete from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        ' The saved data is replaced, not merged: the year's config row is deleted first, so a new
        ' row can be inserted without duplicating one.
        RunSql(StrSql)

        ' After the delete this select returns no rows; it gives the DataTable its columns for
        ' NewRow, and the same statement is passed with the table to UpdateDataSet.
        StrSql = "Select * from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Dim dt As DataTable = GetTable(StrSql)
        Dim dr As DataRow
        dr = dt.NewRow
        dr("AssesseeNo") = intAssesseeNo.ToString
        dr("AY") = strAY.ToString
        ' Both flags are also copied straight into frmTaxDetail so its recalculation below sees
        ' the new choices.
        If Me.chkAOPSharesDetermined.Checked Then
            dr("AOPSharesDetermined") = True
            frmTaxDetail.blnMemSharesDetermined = True
        Else
            dr("AOPSharesDetermined") = False
            frmTaxDetail.blnMemSharesDetermined = False
        End If
        If Me.chkAOPMemIncomeExceeds.Checked Then
            dr("AOPMemIncomeExceeds") = True
            frmTaxDetail.blnMemIncomeExceeds = True
        Else
            dr("AOPMemIncomeExceeds") = False
            frmTaxDetail.blnMemIncomeExceeds = False
        End If
        ' This flag is stored as the text "True"/"False" while the two above are Booleans;
        ' LoadAOPDetails compares against "True", which matches either form.
        If Me.ChkSCSlabRate.Checked = True Then
            dr("ChkSCSlabRate") = "True"
        Else
            dr("ChkSCSlabRate") = "False"
        End If
        dr("IsAnyMemberForeignCompany") = Me.cboIsAnyMemberForeignCompany.Text
        dr("PercentageOfMember") = Me.txtPercentageOfMember.Text

        ' If the user declines the confirmation, the box is unticked as well as stored as "False",
        ' so the screen agrees with what is saved.
        If chkDoNotCalSc.Checked = True Then
            If ShowDialogMSG("DIT calculates surcharge in cases where MMR applies. Are you sure you don’t want to calculate the surcharge on MMR?") = DialogResult.Yes Then
                dr("AOPNoSC") = "True"
            Else
                dr("AOPNoSC") = "False"
                chkDoNotCalSc.Checked = False
            End If
        Else
            dr("AOPNoSC") = "False"
        End If

        dt.Rows.Add(dr)
        UpdateDataSet(StrSql, dt)

        'AOPIncomeAllocation Table------------------------------------

        StrSql = "Delete from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)

        ' Same delete, empty select, then insert pattern as the config table, one row per grid
        ' row.
        StrSql = "Select * from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = GetTable(StrSql)

        ' Only rows counted by NonEmptyRowCount are saved, so spare empty rows added at the end by
        ' Advance or LoadAOPDetails are not written.
        For i As Integer = 0 To Me.sprDetail_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("MemberName") = Me.sprDetail_Sheet1.Cells(i, 0).Text
            dr("PartnerPAN") = Me.sprDetail_Sheet1.Cells(i, 1).Text
            dr("MemberStatus") = Me.sprDetail_Sheet1.Cells(i, 2).Text
            dr("PartnerAddress") = Me.sprDetail_Sheet1.Cells(i, 3).Text
            dr("PartnerCity") = Me.sprDetail_Sheet1.Cells(i, 4).Text
            dr("PartnerState") = Me.sprDetail_Sheet1.Cells(i, 5).Text
            dr("PartnerPIN") = Me.sprDetail_Sheet1.Cells(i, 6).Text
            ' Val turns an empty or non-numeric cell into 0, so the numeric columns always receive
            ' a number.
            dr("Remuneration") = Val(Me.sprDetail_Sheet1.Cells(i, 7).Value)
            dr("Interest") = Val(Me.sprDetail_Sheet1.Cells(i, 8).Value)
            dr("ProfitRatio") = Val(Me.sprDetail_Sheet1.Cells(i, 9).Value)
            dr("ProfitShare") = Val(Me.sprDetail_Sheet1.Cells(i, 10).Value)
            dr("TotalIncome") = Val(Me.sprDetail_Sheet1.Cells(i, 11).Value)
            dr("IsCompany") = Me.sprDetail_Sheet1.Cells(i, 12).Text
            dr("DateofAdmission") = Me.sprDetail_Sheet1.Cells(i, 13).Text
            dr("LLPNo") = Me.sprDetail_Sheet1.Cells(i, 14).Text
            dr("IntRate") = Val(Me.sprDetail_Sheet1.Cells(i, 15).Value)
            dr("AadharNo") = Me.sprDetail_Sheet1.Cells(i, 16).Text

            dt.Rows.Add(dr)
        Next

        UpdateDataSet(StrSql, dt)

        ' Recalculation runs only when the tax detail form has been created; the tax figures are
        ' recalculated first, then each interest calculation in turn.
        If frmTaxDetail.IsHandleCreated Then
            frmTaxDetail.ReCalculateTaxDetails()
            frmTaxDetail.CalculateInterest234A()
            frmTaxDetail.CalculateInterest234B()
            frmTaxDetail.CalculateInterest234C()
            frmTaxDetail.CalculateInterest234F()
        End If

        ' The checks below run after both tables are saved and the tax is recalculated; failing
        ' one only keeps this form open. Any row with a blank or zero share in column 9 stops
        ' here.
        For i As Int16 = 0 To sprDetail_Sheet1.NonEmptyRowCount - 1
            If Val(sprDetail_Sheet1.Cells(i, 9).Text) = 0 Or sprDetail_Sheet1.Cells(i, 9).Text = "" Then
                ShowErrorMessage("The particulars of members of the AOP/BOI are required to be furnished along with their respective shares." & vbCrLf & vbCrLf & "In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%), the tax is being charged at maximum marginal rate.")
                Exit Sub
            End If
        Next

        ' The total comes from the Change handler; for example shares of 40 and 60 give 100 and
        ' pass, while 40 and 50 give 90 and stop.
        If Val(Me.txtTotalProfitShare.Text) <> 100 Then
            ShowErrorMessage("If the total of shares of the members does not add up to 100% then the tax is being charged at maximum marginal rate.")
            Exit Sub
        End If

        'If chkAOPSharesDetermined is checked, at-least 1 row must have value
        If chkAOPSharesDetermined.Checked And sprDetail_Sheet1.NonEmptyRowCount = 0 Then
            ShowErrorMessage("The particulars of members of the AOP/BOI are required to be furnished along with their respective shares. In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%), the tax is being charged at maximum marginal rate.")
            Exit Sub
        End If

        ' With shares determined and a member's income over the limit but MMR not ticked on the
        ' tax detail form, the user is warned and may jump to the home page; the method then goes
        ' on to the next check rather than exiting.
        If chkAOPSharesDetermined.Checked And chkAOPMemIncomeExceeds.Checked And (frmTaxDetail.chkAOPMaxMarginalRate.Checked = False) Then
            ShowWarningMessage("Income of AOP is assessed at Maximum Marginal Rate where income of any member of AOP / BOI exceeds the maximum amount which is not chargeable to income tax (i.e., basic exemption limit)." & vbCrLf & vbCrLf & "But if total income of any member of AOP / BOI is taxable at a rate higher than Maximum Marginal Rate, then income of AOP / BOI shall be chargeable to tax as follows:" & vbCrLf & vbCrLf & "* Portion of income attributable to such member shall be taxable at such high rate as applicable to that member." & vbCrLf & vbCrLf & "* Balance portion of income shall be taxable at the Maximum Marginal Rate of tax (i.e., 30% plus surcharge and HEC as applicable) .")
            If ShowDialogMSG("If tax is calculated at higher rate then for Calculate Surchagre " & vbCrLf & vbCrLf & "Please go to the Software Homepage and select [✔] MMR Rate(If Applicable then select 'YES').") = Windows.Forms.DialogResult.Yes Then
                frmTaxDetail.TsbHome_Click(Nothing, Nothing)
            End If
        End If


        ' When neither MMR nor "shares determined" is ticked, the warning is shown and the form
        ' stays open.
        If frmTaxDetail.chkAOPMaxMarginalRate.Checked = False And Me.chkAOPSharesDetermined.Checked = False Then
            ShowWarningMessage("Dear user, In case of AOP/BOI if 'share of the member determined' is not selected in 'AOP/BOI' button then Tax is calculated @ MMR rate," & vbCrLf & vbCrLf & "for Calculate Surchagre Please go to the Software Homepage and select [✔] MMR Rate(If Applicable)")
            Exit Sub
        End If

        ' Close is reached only when every check passes; the Exit Sub keeps the normal path out of
        ' the error handler.
        Me.Close()
        Exit Sub
ErrHandler:
        ClsError.LogError("frmAOPBOIConfiguration - btnOk_Click")
        ClsError.ReportErrors()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' activeSpread is set by the grid's MouseDown, so the menu acts on the grid last clicked.
        InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        DeleteRows(activeSpread)
    End Sub

    ''' <summary>
    ''' Reads the config row for the given year and, only if one exists, its member rows; called
    ''' with the current year on load and the previous year by Copy. Loaded cells overwrite the grid
    ''' from row 0, and the totals are added onto whatever the text boxes already hold; the next
    ''' Change event recomputes them from the grid.
    ''' </summary>
    Private Sub LoadAOPDetails(ByVal strYear As String)

        StrSql = "Select * from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strYear & "'"
        Dim dt As DataTable = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' The "shares determined" box is set before "income exceeds", because its
            ' CheckedChanged handler clears and disables the second box; this order keeps the
            ' loaded value of the second box.
            If dt.Rows(0)("AOPSharesDetermined").ToString = "True" Then
                Me.chkAOPSharesDetermined.Checked = True
            Else
                Me.chkAOPSharesDetermined.Checked = False
            End If
            If dt.Rows(0)("AOPMemIncomeExceeds") = "True" Then
                Me.chkAOPMemIncomeExceeds.Checked = True
            Else
                Me.chkAOPMemIncomeExceeds.Checked = False
            End If

            If dt.Rows(0)("ChkSCSlabRate").ToString = "True" Then
                Me.ChkSCSlabRate.Checked = True
            Else
                Me.ChkSCSlabRate.Checked = False
            End If

            Me.cboIsAnyMemberForeignCompany.Text = dt.Rows(0)("IsAnyMemberForeignCompany").ToString
            Me.txtPercentageOfMember.Text = dt.Rows(0)("PercentageOfMember").ToString

            ' A null AOPNoSC becomes an empty string and so leaves the box unticked.
            If IIf(IsDBNull(dt.Rows(0)("AOPNoSC")), "", dt.Rows(0)("AOPNoSC").ToString) = "True" Then
                Me.chkDoNotCalSc.Checked = True
            Else
                Me.chkDoNotCalSc.Checked = False
            End If

            'AOPIncomeAllocation Table-----------------------------------------------
            StrSql = "Select * from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strYear & "'"
            dt = GetTable(StrSql)

            For i As Int16 = 0 To dt.Rows.Count - 1
                ' The sheet grows by one row when the index reaches its last row, keeping one
                ' spare row after the data; with 5 rows and 6 records, the sheet grows at i = 4
                ' and i = 5 and ends with 7 rows.
                If i >= Me.sprDetail_Sheet1.Rows.Count - 1 Then
                    Me.sprDetail_Sheet1.RowCount = Me.sprDetail_Sheet1.RowCount + 1
                End If
                Me.sprDetail_Sheet1.Cells(i, 0).Text = dt.Rows(i)("MemberName").ToString
                Me.sprDetail_Sheet1.Cells(i, 1).Text = dt.Rows(i)("PartnerPAN").ToString
                Me.sprDetail_Sheet1.Cells(i, 2).Text = dt.Rows(i)("MemberStatus").ToString
                Me.sprDetail_Sheet1.Cells(i, 3).Text = dt.Rows(i)("PartnerAddress").ToString
                Me.sprDetail_Sheet1.Cells(i, 4).Text = dt.Rows(i)("PartnerCity").ToString
                Me.sprDetail_Sheet1.Cells(i, 5).Text = dt.Rows(i)("PartnerState").ToString
                Me.sprDetail_Sheet1.Cells(i, 6).Text = dt.Rows(i)("PartnerPIN").ToString
                Me.sprDetail_Sheet1.Cells(i, 7).Text = dt.Rows(i)("Remuneration").ToString
                Me.sprDetail_Sheet1.Cells(i, 8).Text = dt.Rows(i)("Interest").ToString
                Me.sprDetail_Sheet1.Cells(i, 9).Text = dt.Rows(i)("ProfitRatio").ToString
                Me.sprDetail_Sheet1.Cells(i, 10).Text = dt.Rows(i)("ProfitShare").ToString
                Me.sprDetail_Sheet1.Cells(i, 11).Text = dt.Rows(i)("TotalIncome").ToString
                Me.sprDetail_Sheet1.Cells(i, 12).Text = dt.Rows(i)("IsCompany").ToString
                Me.sprDetail_Sheet1.Cells(i, 13).Text = dt.Rows(i)("DateofAdmission").ToString
                Me.sprDetail_Sheet1.Cells(i, 14).Text = dt.Rows(i)("LLPNo").ToString
                Me.sprDetail_Sheet1.Cells(i, 15).Text = dt.Rows(i)("IntRate").ToString
                Me.sprDetail_Sheet1.Cells(i, 16).Text = dt.Rows(i)("AadharNo").ToString
                ' Footer totals are built up row by row from the values just written, over columns
                ' 7 to 11.
                Me.txtTotalRemuneration.Text = Val(Me.txtTotalRemuneration.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 7).Value)
                Me.txtTotalInterest.Text = Val(Me.txtTotalInterest.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 8).Value)
                Me.txtTotalProfitShare.Text = Val(Me.txtTotalProfitShare.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 9).Value)
                Me.txtTotalProfitExLTCG.Text = Val(Me.txtTotalProfitExLTCG.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 10).Value)
                Me.txtTotalIncomeExLTCG.Text = Val(Me.txtTotalIncomeExLTCG.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 11).Value)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the totals twice: the first pass gives the current remuneration and interest
    ''' totals used for the edited row's profit share; the second pass picks up the new values in
    ''' columns 10 and 11.
    ''' </summary>
    Private Sub sprDetail_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDetail.Change

        Me.txtTotalRemuneration.Text = 0
        Me.txtTotalInterest.Text = 0
        Me.txtTotalProfitShare.Text = 0
        Me.txtTotalProfitExLTCG.Text = 0
        Me.txtTotalIncomeExLTCG.Text = 0
        For i As Integer = 0 To Me.sprDetail_Sheet1.NonEmptyRowCount - 1
            Me.txtTotalRemuneration.Text = Val(Me.txtTotalRemuneration.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 7).Value)
            Me.txtTotalInterest.Text = Val(Me.txtTotalInterest.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 8).Value)
            Me.txtTotalProfitShare.Text = Val(Me.txtTotalProfitShare.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 9).Value)
            Me.txtTotalProfitExLTCG.Text = Val(Me.txtTotalProfitExLTCG.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 10).Value)
            Me.txtTotalIncomeExLTCG.Text = Val(Me.txtTotalIncomeExLTCG.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 11).Value)
        Next

        ' Any change in column 7 or later, with auto calculation unticked, sets the row's profit
        ' share from the tax detail income. For example, income 1,000,000, remuneration total
        ' 100,000, interest total 50,000 and a 25% share give (1,000,000 - 150,000) × 25 / 100 =
        ' 212,500. Math.Round with no digits gives a whole number and rounds halves to even.
        If e.Column >= 7 And Me.chkAutoCalculation.Checked = False Then
            Me.sprDetail_Sheet1.Cells(e.Row, 10).Value = _
              Math.Round((Val(frmTaxDetail.txtIncome.Text) - Val(txtTotalRemuneration.Text) - Val(txtTotalInterest.Text)) * Val(Me.sprDetail_Sheet1.Cells(e.Row, 9).Value) / 100)
        End If

        ' The row total is always remuneration plus interest plus profit share, whatever column
        ' changed; with the example above and 100,000 and 50,000 in this row it is 362,500.
        Me.sprDetail_Sheet1.Cells(e.Row, 11).Value = Val(Me.sprDetail_Sheet1.Cells(e.Row, 7).Value) + Val(Me.sprDetail_Sheet1.Cells(e.Row, 8).Value) + Val(Me.sprDetail_Sheet1.Cells(e.Row, 10).Value)

        Me.txtTotalRemuneration.Text = 0
        Me.txtTotalInterest.Text = 0
        Me.txtTotalProfitShare.Text = 0
        Me.txtTotalProfitExLTCG.Text = 0
        Me.txtTotalIncomeExLTCG.Text = 0
        For i As Integer = 0 To Me.sprDetail_Sheet1.NonEmptyRowCount - 1
            Me.txtTotalRemuneration.Text = Val(Me.txtTotalRemuneration.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 7).Value)
            Me.txtTotalInterest.Text = Val(Me.txtTotalInterest.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 8).Value)
            Me.txtTotalProfitShare.Text = Val(Me.txtTotalProfitShare.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 9).Value)
            Me.txtTotalProfitExLTCG.Text = Val(Me.txtTotalProfitExLTCG.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 10).Value)
            Me.txtTotalIncomeExLTCG.Text = Val(Me.txtTotalIncomeExLTCG.Text) + Val(Me.sprDetail_Sheet1.Cells(i, 11).Value)
        Next
    End Sub

    ''' <summary>
    ''' Moving forward past the last cell appends one row at the end and reapplies the alternating
    ''' colours so the new row matches.
    ''' </summary>
    Private Sub sprDetail_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDetail.Advance
        If e.AdvanceNext = True Then
            Me.sprDetail_Sheet1.Rows.Add(Me.sprDetail_Sheet1.RowCount, 1)
            SetSpreadAlternatingRowColor(Me.sprDetail_Sheet1)
        End If
    End Sub

    Private Sub sprDetail_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDetail.MouseDown
        ' activeSpread is the shared target for the context menu items and the Delete key.
        activeSpread = Me.sprDetail
    End Sub

    Private Sub sprDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprDetail.KeyDown
        Select Case e.KeyValue
            ' The Delete key removes whole rows through DeleteRows rather than clearing the cell.
            Case Keys.Delete
                DeleteRows(activeSpread)
        End Select
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Both print menu items run the same print of the active grid.
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub sprDetail_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDetail.CellClick
    End Sub

    ''' <summary>
    ''' Splits a chosen "Name | PAN" entry into columns 0 and 1, then looks up that PAN in
    ''' AssesseeInfo with a reader for the active backend and fills status, address, city, state,
    ''' PIN and Aadhar. With more than one "|", only the first two pieces are used; text with no "|"
    ''' is left as typed.
    ''' </summary>
    Private Sub sprDetail_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDetail.ComboCloseUp
        Dim strMember As String

        strMember = sprDetail_Sheet1.Cells(e.Row, 0).Text
        If strMember.Contains("|") = True Then
            sprDetail_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strMember, "|")(0))
            sprDetail_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strMember, "|")(1))

            If blnIsMySql = False Then
                If sprDetail_Sheet1.Cells(e.Row, 1).Text <> "" Then
                    'For SQL Connection
                    StrSql = "Select PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,status,AadharNo,TrustReg from AssesseeInfo where PAN='" & sprDetail_Sheet1.Cells(e.Row, 1).Text.Replace("'", "''") & "'"
                    Dim dtr As SqlClient.SqlDataReader = GetReader(StrSql)
                    If dtr.HasRows Then
                        dtr.Read()
                        ' Status "Limited Liability Firm" is shown as "LLP" and its TrustReg value
                        ' goes into column 14; any other status is shown in upper case.
                        If dtr("status").ToString = "Limited Liability Firm" Then
                            sprDetail_Sheet1.Cells(e.Row, 2).Text = "LLP"
                            sprDetail_Sheet1.Cells(e.Row, 14).Text = dtr("TrustReg").ToString
                        Else
                            sprDetail_Sheet1.Cells(e.Row, 2).Text = UCase(dtr("status").ToString)
                        End If
                        ' The address parts are joined directly with no separator; for example
                        ' "12" and "Block A" give "12Block A".
                        strMember = dtr("PAFlat").ToString
                        strMember = strMember + dtr("PAPremises").ToString
                        strMember = strMember + dtr("PARoad").ToString
                        strMember = strMember + dtr("PAArea").ToString
                        strMember = strMember + dtr("PATown").ToString
                        sprDetail_Sheet1.Cells(e.Row, 3).Text = strMember
                        sprDetail_Sheet1.Cells(e.Row, 4).Text = dtr("PADistrict").ToString
                        sprDetail_Sheet1.Cells(e.Row, 5).Text = dtr("PAState").ToString
                        sprDetail_Sheet1.Cells(e.Row, 6).Text = dtr("PAPin").ToString
                        sprDetail_Sheet1.Cells(e.Row, 16).Text = dtr("AadharNo").ToString
                    End If
                    dtr.Close()
                End If
            Else
                If sprDetail_Sheet1.Cells(e.Row, 1).Text <> "" Then
                    'For MySQL Connection
                    StrSql = "Select PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,status,AadharNo,TrustReg from AssesseeInfo where PAN='" & sprDetail_Sheet1.Cells(e.Row, 1).Text.Replace("\", "\\").Replace("'", "''") & "'"
                    Dim mySqlDr As MySql.Data.MySqlClient.MySqlDataReader = GetReaderMysql(StrSql)
                    If mySqlDr.HasRows Then
                        mySqlDr.Read()
                        If mySqlDr("status").ToString = "Limited Liability Firm" Then
                            sprDetail_Sheet1.Cells(e.Row, 2).Text = "LLP"
                            sprDetail_Sheet1.Cells(e.Row, 14).Text = mySqlDr("TrustReg").ToString
                        Else
                            sprDetail_Sheet1.Cells(e.Row, 2).Text = UCase(mySqlDr("status").ToString)
                        End If
                        strMember = mySqlDr("PAFlat").ToString
                        strMember = strMember + mySqlDr("PAPremises").ToString
                        strMember = strMember + mySqlDr("PARoad").ToString
                        strMember = strMember + mySqlDr("PAArea").ToString
                        strMember = strMember + mySqlDr("PATown").ToString
                        sprDetail_Sheet1.Cells(e.Row, 3).Text = strMember
                        sprDetail_Sheet1.Cells(e.Row, 4).Text = mySqlDr("PADistrict").ToString
                        sprDetail_Sheet1.Cells(e.Row, 5).Text = mySqlDr("PAState").ToString
                        sprDetail_Sheet1.Cells(e.Row, 6).Text = mySqlDr("PAPin").ToString
                        sprDetail_Sheet1.Cells(e.Row, 16).Text = mySqlDr("AadharNo").ToString
                    End If
                    mySqlDr.Close()
                End If
            End If

        End If
        ' Sends a Tab after every combo close, so focus moves to the next cell whether or not a
        ' member was looked up.
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Unticking "shares determined" also unticks and disables "income exceeds", so through this
    ''' form the second flag can be ticked only together with the first.
    ''' </summary>
    Private Sub chkAOPSharesDetermined_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAOPSharesDetermined.CheckedChanged
        If chkAOPSharesDetermined.Checked = False Then
            chkAOPMemIncomeExceeds.Checked = False
            chkAOPMemIncomeExceeds.Enabled = False
        Else
            chkAOPMemIncomeExceeds.Enabled = True
        End If
    End Sub

    Private Sub btnCopyData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyData.Click
        ' Fills the form from the previous year's saved data; nothing is stored until OK. If that
        ' year has no config row, the form is left unchanged.
        LoadAOPDetails(strPrevAY)
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        ' Opens a fixed help page in the default browser.
        Process.Start("https://www.incometax.gov.in/iec/foportal/help/non-company/return-applicable-0")
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        ' Opens a fixed page in the default browser.
        Process.Start("https://incometaxindia.gov.in/_layouts/15/dit/Pages/viewer.aspx?grp=Act&cname=CMSID&cval=102120000000080831&searchFilter=[{%22CrawledPropertyKey%22:1,%22Value%22:%22Act%22,%22SearchOperand%22:2},{%22CrawledPropertyKey%22:0,%22Value%22:%22Income-tax%20Act,%201961%22,%22SearchOperand%22:2},{%22CrawledPropertyKey%22:29,%22Value%22:%222023%22,%22SearchOperand%22:2}]&k=Maximum%20marginal%20rate&IsDlg=0")
    End Sub
    'click on pic for verified person name
    Private Sub picVeriPAN_Click(sender As Object, e As EventArgs) Handles picVeriPAN.Click
        ' Fills the first grid row only when its name cell is empty, so an existing entry is never
        ' overwritten. The name and PAN come from the AuthName and AuthPAN fields in the first row
        ' of dtAssessee, and the status is always set to INDIVIDUAL.
        If sprDetail_Sheet1.Cells(0, 0).Text = "" Then
            sprDetail_Sheet1.Cells(0, 0).Text = Trim(dtAssessee.Rows(0)("AuthName").ToString)
            sprDetail_Sheet1.Cells(0, 1).Text = Trim(dtAssessee.Rows(0)("AuthPAN").ToString)
            sprDetail_Sheet1.Cells(0, 2).Text = "INDIVIDUAL"
        End If
    End Sub
End Class
