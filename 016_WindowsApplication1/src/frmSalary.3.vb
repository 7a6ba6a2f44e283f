' Handles opening, closing, keyboard shortcuts and parts of the salary entry grids for one
' assessee and assessment year. Load sets up controls according to the assessment year, loads
' employer and salary data, and picks Form 16 grid mode or detailed mode depending on whether
' SalMain rows already exist. Deleting a grid row is mirrored in the database: the child rows for
' that EmployerID are deleted and every higher EmployerID is shifted down, so database numbering
' stays in step with 1-based grid row positions. Employer details entered in the pop-up group box
' are inserted into EmployerDetails, and the new id is kept in the active grid cell's Tag. State
' such as intAssesseeNo, strAY, StrSql and blnIsMySql is shared across these methods.
Imports WindowsApplication1.ClsError
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Header
Imports System.Drawing.Imaging
Imports System.Drawing

Imports System.Data.Odbc
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports BriteRex.clsRegimeIncData
Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

#Region "Salary Form Loading & Closing Event"

    ''' <summary>
    ''' Brings the index form back when this form closes, using the same strFormStatus rule as
    ''' DefaultControlsSetting: "True" gives a normal centred window, and any other value gives a
    ''' maximized one.
    ''' </summary>
    Private Sub frmSalary_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmAssesseeIndex.Visible = True
        If strFormStatus = "True" Then
            frmAssesseeIndex.WindowState = FormWindowState.Normal
            frmAssesseeIndex.StartPosition = FormStartPosition.CenterScreen
        Else
            frmAssesseeIndex.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Load sets KeyPreview, so this handler sees keys pressed in any child control. Branches are
    ''' tested in order and only the first match runs.
    ''' </summary>
    Private Sub frmSalary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Alt AndAlso e.Modifiers = Keys.NumPad6 Then
            If chkSalFromForm16.Checked = True Then
                chkSalFromForm16.Checked = False
            Else
                chkSalFromForm16.Checked = True
            End If
        ElseIf (e.Control = True And grbCrtl.Visible = False) Then
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
            grbCrtl.BringToFront()
        ElseIf (e.Control = True And grbCrtl.Visible = True) Then
            grbCrtl.Visible = False
            ' Clears blnCntrl whenever the shortcut bar is hidden with the keyboard.
            blnCntrl = False
        ElseIf e.KeyCode = Keys.F5 Then
            ' The function keys reuse the toolbar and button click handlers, passing the
            ' KeyEventArgs through as their EventArgs.
            TsbHome_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            btnHP_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            btnBusiness_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
            btnCG_Click(sender, e)
        ElseIf e.KeyCode = Keys.F10 Then
            btnOS_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            btnDeduction_Click(sender, e)
        ElseIf e.KeyCode = Keys.F12 Then
            btnTaxDetails_Click(sender, e)
        ElseIf e.KeyCode = Keys.Right And e.Modifiers = Keys.Alt Then
            TsbNext_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left And e.Modifiers = Keys.Alt Then
            TsbBack_Click(sender, e)
        ElseIf e.KeyCode = Keys.Y AndAlso e.Modifiers = Keys.Alt Then
            picPreviousData_Click(sender, e)
        End If
    End Sub

#End Region

#Region "Salary Details (Form16) Spread Control"

    ''' <summary>
    ''' Inserts rows into whichever spread activeSpread currently refers to.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        InsertRows(activeSpread)
    End Sub

    ''' <summary>
    ''' The delete action depends on the name of the control that has focus, because each grid keeps
    ''' different database rows and totals in step.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Select Case ActiveControl.Name
            Case "sprSalaryForm16"
                ' A Form 16 grid row at index n maps to EmployerID n+1. Both child tables are
                ' cleaned and renumbered before the grid row is removed, and the totals are then
                ' recalculated. For example, with employers 1, 2 and 3, deleting row index 1
                ' removes EmployerID 2 and turns 3 into 2.
                DeleteAndSetNewSalarySrNo("SalAllow10", sprSalaryForm16_Sheet1.ActiveRowIndex + 1) 'SalAllow10
                DeleteAndSetNewSalarySrNo("Sal_17desc", sprSalaryForm16_Sheet1.ActiveRowIndex + 1) 'Sal_17desc
                sprSalaryForm16_Sheet1.RemoveRows(sprSalaryForm16_Sheet1.ActiveRowIndex, 1)
                CalTotalAsForm16()
            Case "sprAllowance"
                If MsgBox("Do you want to Remove selected row ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    sprAllowance_Sheet1.RemoveRows(sprAllowance_Sheet1.ActiveRowIndex, 1)
                    ' This test reads the cell at the active row after the removal. When that cell
                    ' says House Rent Allowance, the current employer's SalHRA rows are dropped
                    ' and renumbered, and the HRA grid is cleared.
                    If sprAllowance_Sheet1.Cells(sprAllowance_Sheet1.ActiveRowIndex, 0).Text = "House Rent Allowance" Then
                        DeleteAndSetNewSalarySrNo("SalHRA", intEmployerId) 'SalHRA
                        sprHRA_Sheet1.ClearRange(0, 0, sprHRA_Sheet1.RowCount, sprHRA_Sheet1.ColumnCount, True)
                    End If
                    ' Allowance totals are recalculated first so that the compute step works from
                    ' the reduced list.
                    CalculateAllowanceTotal()
                    btnCompute_Click(Nothing, Nothing)
                End If
            Case "sprHRA"
                ' The HRA change handler is called with Nothing arguments to recalculate from the
                ' remaining rows, and the full computation then runs again.
                DeleteRows(activeSpread)
                sprHRA_Change(Nothing, Nothing)
                btnCompute_Click(Nothing, Nothing)
            Case Else
                DeleteRows(activeSpread)
        End Select
    End Sub

    ''' <summary>
    ''' The delete must run before the update. If the update ran first, EmployerID SalarySrNo+1
    ''' would be decremented onto SalarySrNo and then deleted too. TableName is concatenated
    ''' straight into the SQL, so callers pass fixed table names only.
    ''' </summary>
    Private Sub DeleteAndSetNewSalarySrNo(ByVal TableName As String, ByVal SalarySrNo As Integer)
        StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND EmployerID = " & SalarySrNo.ToString
        RunSql(StrSql)
        StrSql = "UPDATE " & TableName & " SET EmployerID= EmployerID - 1  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND EmployerID > " & SalarySrNo.ToString
        RunSql(StrSql)
    End Sub

#End Region

#Region "Salary Form Loading Screen"

    Private Sub frmSalary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any runtime error jumps to PROC_ERR, which logs and reports it and then resumes at
        ' PROC_EXIT. The remaining load steps, including the blnFormChang reset, are skipped.
        On Error GoTo PROC_ERR


        If blnNewTaxRegime = True Then
            Me.Text = "GalreRen IT - Salaries - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen & " (Opted New Tax Regime)"
        Else
            Me.Text = "GalreRen IT - Salaries - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen
        End If

        DefaultControlsSetting()
        Me.KeyPreview = True
        ' Employer numbering starts at 1 before any data is loaded, matching the 1-based
        ' EmployerID values used in the tables.
        intPreEmployerId = 1
        intEmployerId = 1
        SalaryDefaultSetting()
        AddEmployerList()
        cboState.Items.AddRange(arrStateList)
        chkMotorCheck()
        chkAccomodatCheck()
        chkGasCheck()
        chkAssetUseCheck()
        chkFreeEduCheck()
        chkServantsCheck()
        chkMedicalCheck()
        chkOtherPerkCheck()
        chkAssetPerkCheck()
        chkGiftCheck()
        chkLeaveSalCheck()
        chkProfitLieuCheck()
        chkGratuityCheck()
        chkVRSCheck()

        ' Non-residents see the non-taxable salary group instead of the pension group. A later
        ' step also shows that group for R-NOR status.
        If strResStatus = "Non-Resident" Then
            grbNonTaxableSal.Visible = True
            grbPension.Visible = False
        Else
            grbNonTaxableSal.Visible = False
            grbPension.Visible = True
        End If
        ' The district typed on the index form decides blnBCDM and the HRA column heading: 50 % of
        ' Salary for the four named cities, 40 % otherwise. The comparison uses UCase, so letter
        ' case does not matter.
        If UCase(frmAssesseeIndex.txtDistrict.Text) = "MUMBAI" Or UCase(frmAssesseeIndex.txtDistrict.Text) = "KOLKATA" Or UCase(frmAssesseeIndex.txtDistrict.Text) = "DELHI" Or UCase(frmAssesseeIndex.txtDistrict.Text) = "CHENNAI" Then
            blnBCDM = True
            sprHRA_Sheet1.ColumnHeader.Columns(5).Label = "50 % of Salary"
        Else
            blnBCDM = False
            sprHRA_Sheet1.ColumnHeader.Columns(5).Label = "40 % of Salary"
            sprHRA_Sheet1.Cells(0, 6).Note = "Col4 - (Col3 * 10%)"

        End If

        ' If SalMain already holds rows for this assessee and year, detailed mode is used and the
        ' employer count is shown. With no rows, Form 16 mode is chosen and the standard deduction
        ' box is ticked.
        StrSql = "select count(*) from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        If Val(GetSqlvalue(StrSql, Nothing).ToString) > 0 Then
            chkSalFromForm16.Checked = False
            cboNoOfEmployer.Visible = True
            lblEmployer.Visible = True
        Else
            chkSalFromForm16.Checked = True
            chkStandardDed.Checked = True
        End If
        Dim iCount As Integer
        ' Copies the trimmed items of the allowance combo in cell (0,0) into strSalItemList,
        ' growing the array one slot per item. If the combo has no items, the loop does not run
        ' and the array is left as it was.
        For iCount = 0 To DirectCast(sprAllowance_Sheet1.Cells(0, 0).CellType, ComboBoxCellType).Items.Length - 1
            ReDim Preserve strSalItemList(iCount)
            strSalItemList(iCount) = Trim(DirectCast(sprAllowance_Sheet1.Cells(0, 0).CellType, ComboBoxCellType).Items(iCount))
        Next iCount
        LoadDataForAllEmployer()

        If strResStatus = "Non-Resident" Or strResStatus = "R-NOR" Then
            grbNonTaxableSal.Visible = True
            grbNonTaxableSal.BringToFront()
            LoadNonTaxableSalary()
        Else
            grbNonTaxableSal.Visible = False
        End If
        LoadArrears()
        ' Assumes dtAssessee already holds at least one row for the current assessee.
        If dtAssessee.Rows(0).Item("EmpCat").ToString = "GOVT." Then chkGovt.Checked = True

        Dim obj As clsNewRegimeInc
        ' Years are compared as strings. This works because the fixed "YYYY-YY" format orders the
        ' same way as the years, so "2023-24" >= "2021-22" is True.
        If strAY >= "2021-22" Then
            obj = New clsNewRegimeInc
            obj.MatchIncome(Val(txtSalIncome.Text), Val(txtNewTaxRegime.Text))
            obj.VisibleNewRegimeText("Salary")
            obj.HideSalaryColumn()
        End If

        ' Reset last, so changes made to controls while loading are not counted as unsaved edits.
        blnFormChang = False
PROC_EXIT:

        Exit Sub
PROC_ERR:
        LogError("frmSalary - frmSalary_Load")
        ReportErrors()
        Resume PROC_EXIT
    End Sub
#End Region

#Region "Non Taxable Salary"

    ''' <summary>
    ''' Both backends run the same query, and only the first returned row is used. If no row exists,
    ''' the text boxes keep their current contents.
    ''' </summary>
    Private Sub LoadNonTaxableSalary()
        On Error GoTo PROC_ERR

        If blnIsMySql = False Then
            OpenConnection()
            StrSql = "Select * From NonTaxableSalary where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & strAY.ToString & "'"
            Dim cmdSalary As SqlClient.SqlCommand = New SqlClient.SqlCommand(StrSql, cnTPIT)
            Dim drSalary As SqlClient.SqlDataReader = cmdSalary.ExecuteReader
            If drSalary.HasRows Then
                drSalary.Read()
                txtNonTaxableSalaryDesc.Text = drSalary.Item("NonTaxableDesc").ToString
                ' Val turns a null or non-numeric amount into 0.
                txtNonTaxableSalary.Text = Val(drSalary.Item("NonTaxableAmt").ToString)
            End If
            drSalary.Close()
        Else
            OpenConnection()
            StrSql = "Select * From NonTaxableSalary where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & strAY.ToString & "'"
            Dim cmdSalary As MySqlCommand = New MySqlCommand(StrSql, cnTPITMysql)
            Dim drSalary As MySqlDataReader = cmdSalary.ExecuteReader
            If drSalary.HasRows Then
                drSalary.Read()
                txtNonTaxableSalaryDesc.Text = drSalary.Item("NonTaxableDesc").ToString
                txtNonTaxableSalary.Text = Val(drSalary.Item("NonTaxableAmt").ToString)
            End If
            drSalary.Close()
        End If

PROC_EXIT:

        Exit Sub
PROC_ERR:
        LogError("Sal - LoadNonTaxableSalary")
        ReportErrors()
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' Deleting before inserting leaves exactly one NonTaxableSalary row per assessee and year,
    ''' whatever existed before.
    ''' </summary>
    Private Sub SaveNonTaxableSalary()
        On Error GoTo PROC_ERR

        StrSql = "Delete From NonTaxableSalary where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & strAY.ToString & "'"
        RunSql(StrSql)
        ' Apostrophes are stripped from the text box itself, so the user sees the changed
        ' description after saving.
        txtNonTaxableSalaryDesc.Text = Replace(txtNonTaxableSalaryDesc.Text, "'", "")
        ' Val writes 0 into the numeric column when the amount box is empty.
        StrSql = "insert into NonTaxableSalary (AssesseeNo,AY,NonTaxableDesc,NonTaxableAmt) values(" & intAssesseeNo.ToString & ",'" & strAY.ToString & "','" & EscapeSqlText(txtNonTaxableSalaryDesc.Text) & "'," & Val(txtNonTaxableSalary.Text) & ")"
        RunSql(StrSql)
PROC_EXIT:

        Exit Sub
PROC_ERR:
        LogError("Sal - LoadNonTaxableSalary")
        ReportErrors()
        Resume PROC_EXIT
    End Sub

#End Region

    ''' <summary>
    ''' Sets up window placement, colours, hover effects and year-dependent grid cell types. Load
    ''' calls it before any data is read.
    ''' </summary>
    Private Sub DefaultControlsSetting()
        If strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
            ' In windowed mode this form opens at the index form's position.
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            Me.WindowState = FormWindowState.Maximized
        End If

        SalaryDefaultSetting()
        TextBackColor(pnlMain)
        HideGroupBox()
        sprSalaryDetails_Sheet1.ActiveColumnIndex = 1
        grbSalaryDetails.Visible = True
        pnlAllowance.Location = New Point(10, 260)
        pnlAllowance.Size = New Point(1000, 400)
        pnlAllowance.Visible = True
        pnlAllowance.BringToFront()


        TextBackColor(chkAssetUsePerk)
        TextBackColor(chkServants)
        TextBackColor(chkMedicalFacilities)
        TextBackColor(chkOtherPerk2)
        TextBackColor(chkGiftPerk)

        TextBackColor(txtAllArrears)

        SetSpreadAlternatingRowColor(sprAllowance_Sheet1)
        SetSpreadAlternatingRowColor(sprHRA_Sheet1)
        SetSpreadAlternatingRowColor(sprArrears_Sheet1)
        MouseLeaveEvent(btnSave)
        MouseLeaveEvent(btnDeferred)
        MouseLeaveEvent(btnBasic)
        MouseLeaveEvent(btnCompensation)
        MouseLeaveEvent(btnCompute)
        MouseLeaveEvent(btnPerk)
        MouseLeaveEvent(btnPerquisite)
        MouseLeaveEvent(btnLoadPYTaxableIncome)
        MouseLeaveEvent(btnAllow10)
        MouseLeaveEvent(btnArrears)
        ' Applies the hover styling to each Button in the shortcut bar. Other control types are
        ' skipped.
        For Each But As System.Windows.Forms.Control In grbCrtl.Controls
            If TypeOf But Is Button Then
                MouseLeaveEvent(But)
            End If
        Next

        ' The standard deduction controls are made visible only from A.Y. 2019-20 onward.
        ' Otherwise they keep their designer visibility.
        If strAY >= "2019-20" Then
            txtStandardDed.Visible = True
            chkStandardDed.Visible = True
        End If

        sprArrears_Sheet1.Columns(4).Visible = False

        ' Checking the newest year first means only one nature-of-employment list is applied.
        ' Years before 2020-21 keep the cell types set in the designer. The list is editable, so
        ' free text is also accepted. It is set on column 13 of the Form 16 grid and on row 8 of
        ' the details grid, from column 1 on.
        If strAY >= "2022-23" Then
            Dim NatureOfEmpList3 As New ComboBoxCellType
            NatureOfEmpList3.ListWidth = 0
            NatureOfEmpList3.Editable = True
            NatureOfEmpList3.MaxDrop = 10
            Dim listNatureOfEmp2 As String() = {"Central Government : CGOV", "State Government : SGOV", "Public Sector Unit : PSU",
                                "Pensioners - Central Government : PE", "Pensioners - State Government : PESG", "Pensioners - Public sector undertaking : PEPS", "Pensioners - Others : PEO", "Others : OTH",
                                "Not Applicable : NA"}
            NatureOfEmpList3.Items = listNatureOfEmp2
            sprSalaryForm16_Sheet1.Columns(13).CellType = NatureOfEmpList3
            For i As Integer = 1 To sprSalaryDetails_Sheet1.ColumnCount - 1
                sprSalaryDetails_Sheet1.Cells(8, i).CellType = NatureOfEmpList3
            Next
        ElseIf strAY >= "2020-21" Then
            Dim NatureOfEmpList2 As New ComboBoxCellType
            NatureOfEmpList2.ListWidth = 0
            NatureOfEmpList2.Editable = True
            Dim listNatureOfEmp1 As String() = {"Central Government", "State Government", "Public Sector Unit", "Pensioners", "Others", "Not Applicable"}
            NatureOfEmpList2.Items = listNatureOfEmp1
            sprSalaryForm16_Sheet1.Columns(13).CellType = NatureOfEmpList2
            For i As Integer = 1 To sprSalaryDetails_Sheet1.ColumnCount - 1
                sprSalaryDetails_Sheet1.Cells(8, i).CellType = NatureOfEmpList2
            Next
        End If
        ' From A.Y. 2023-24, columns 1, 3, 5 and 14 of the Form 16 grid cannot be edited directly.
        If strAY >= "2023-24" Then
            sprSalaryForm16_Sheet1.Columns(1).Locked = True
            sprSalaryForm16_Sheet1.Columns(3).Locked = True
            sprSalaryForm16_Sheet1.Columns(5).Locked = True
            sprSalaryForm16_Sheet1.Columns(14).Locked = True

        End If

    End Sub

#Region "Spread Change"

    ''' <summary>
    ''' When the user moves forward past the last cell, a new row is appended at the end, so
    ''' keyboard entry can keep adding employers.
    ''' </summary>
    Private Sub sprSalaryForm16_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSalaryForm16.Advance
        If e.AdvanceNext Then sprSalaryForm16_Sheet1.Rows.Add(sprSalaryForm16_Sheet1.Rows.Count, 1)
    End Sub

    ''' <summary>
    ''' Column 1 opens the employer details box and returns. Every other column opens the breakdown
    ''' box, with the column deciding the section code kept in strSal_17Type and intSal16Col.
    ''' </summary>
    Private Sub sprSalaryForm16_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSalaryForm16.ButtonClicked
        If e.Column = 1 Then
            grbEmployer.Visible = True
            grbEmployer.BringToFront()
            grbEmployer.Text = "Employer Details for- " & sprSalaryForm16_Sheet1.Cells(e.Row, 0).Text
            grbEmployer.Size = New Point(529, 206)
            grbEmployer.Location = New Point(290, 130)
            Exit Sub
        End If
        Select Case e.Column
            Case 2
                grbAllow10.Text = "Details of Salary as per provision u/s 17(1)(Including Arrears)"
                intSal16Col = 2
                strSal_17Type = "17(1)"
            Case 4
                grbAllow10.Text = "Details of Value of perq u/s 17(2)"
                intSal16Col = 4
                strSal_17Type = "17(2)"
            Case 6
                grbAllow10.Text = "Details of Profit in lieu of Salary u/s 17(3)"
                intSal16Col = 6
                strSal_17Type = "17(3)"
            Case 9
                grbAllow10.Text = "Allowance to extent exempt u/s10"
                intSal16Col = 9
                strSal_17Type = "Allow10"
            Case 15
                grbAllow10.Text = "Retirement benefit in a notified country u/s 89A "
                intSal16Col = 15
                strSal_17Type = "89A"

            ' Columns 3 and 5, and any column not listed, change neither intSal16Col nor
            ' strSal_17Type. The breakdown box still opens with whatever values an earlier click
            ' left behind.
            Case 3

            Case 5

        End Select
        ' The clicked row becomes a 1-based employer id, the same numbering that
        ' DeleteAndSetNewSalarySrNo keeps contiguous.
        intEmpId = e.Row + 1
        grbAllow10.Visible = True
        grbAllow10.Show()
        grbAllow10.BringToFront()

        Sal_17_ItemList(strSal_17Type)

        ' Setting RowCount to 0 and then 2 discards the previous breakdown and leaves two blank
        ' rows before LoadSalaryAllow10 fills the grid.
        sprAllow10_Sheet1.RowCount = 0
        sprAllow10_Sheet1.RowCount = 2

        LoadSalaryAllow10()
    End Sub


#End Region

#Region "Insert Employer Info"

    ''' <summary>
    ''' An employer is inserted only when a name is entered. Otherwise lngEmpId stays 0, and that 0
    ''' is still written to the cell Tag together with the empty name.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim lngEmpId As Long
        On Error GoTo PROC_ERR

        If txtEmployerName.Text <> "" Then
            StrSql = "insert into EmployerDetails(EmpName,PAN,TAN,EmpAddress,EmpCity,EmpState,PIN)values('" & EscapeSqlText(txtEmployerName.Text) & "','" & EscapeSqlText(txtPAN.Text) & "','" & EscapeSqlText(txtTAN.Text) & "','" & EscapeSqlText(txtAddress.Text) & "','" & EscapeSqlText(txtTown.Text) & "','" & EscapeSqlText(cboState.Text) & "','" & EscapeSqlText(txtPIN.Text) & "')"
            lngEmpId = InsertSql(StrSql)
        End If

        ' The target cell depends on the mode. In Form 16 mode it is column 0 of the active row;
        ' in detailed mode it is row 0 of the active column.
        If chkSalFromForm16.Checked Then
            sprSalaryForm16_Sheet1.Cells(sprSalaryForm16_Sheet1.ActiveRowIndex, 0).Text = txtEmployerName.Text
            sprSalaryForm16_Sheet1.Cells(sprSalaryForm16_Sheet1.ActiveRowIndex, 0).Tag = lngEmpId
        Else
            sprSalaryDetails_Sheet1.Cells(0, sprSalaryDetails_Sheet1.ActiveColumnIndex).Text = txtEmployerName.Text
            sprSalaryDetails_Sheet1.Cells(0, sprSalaryDetails_Sheet1.ActiveColumnIndex).Tag = lngEmpId
        End If

        grbEmployer.Visible = False
        ' Reloads the employer list so the new entry is available in the dropdowns.
        AddEmployerList()
PROC_EXIT:

        Exit Sub
PROC_ERR:
        LogError("frmSalary - btnSave_Click")
        ReportErrors()
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' Nothing becomes an empty string. On MySQL, backslashes are doubled first because MySQL
    ''' string literals treat the backslash as an escape. Single quotes are then doubled for both
    ''' backends. For example, O'Neil\A becomes O''Neil\\A on MySQL and O''Neil\A otherwise.
    ''' </summary>
    Private Function EscapeSqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        If blnIsMySql Then value = value.Replace("\", "\\")
        Return value.Replace("'", "''")
    End Function

#End Region


End Class
