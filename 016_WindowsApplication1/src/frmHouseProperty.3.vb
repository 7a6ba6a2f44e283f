' Loads, shows and saves one assessee's house-property income for the current assessment year on a
' spreadsheet in which column 0 holds the row labels and each later column holds one property. On
' load, DefaultSetting prepares the window and hides the property columns, LoadHPData fills the
' sheet from HPOtherDetail and HPStandard and adds up the totals, and then the per-year notes and
' new-regime display are applied. SaveData writes the totals to TaxDetails and the income-head
' tables, and TsbNext runs compute and save before moving to the next income-head form. Assessment
' years are compared as strings, so "2016-17" sorts below "2017-18".
Imports System.Data.OleDb
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmHouseProperty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any error logs and reports, then Resume L0 leaves the method, so steps after the failing one
    ''' are skipped.
    ''' </summary>
    Private Sub frmHouseProperty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        Call DefaultSetting()
        Call LoadHPData()
        Dim [cType] As New ComboBoxCellType
        ' The state list becomes a dropdown on row 4 for every property column; ListWidth 0 lets
        ' the list take the cell width.
        [cType].Items = arrStateList
        [cType].AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        [cType].MaxDrop = 15
        [cType].ListWidth = 0
        sprHP_Sheet1.Rows(4).CellType = [cType]
        Dim cType1 As New ComboBoxCellType
        Dim objError As New ClsError
        cType1.Items = objError.arrCountryList
        cType1.ListWidth = 0
        cType1.ListOffset = 0
        cType1.MaxDrop = 20
        cType1.Editable = False
        sprHP_Sheet1.Rows(32).CellType = cType1
        ' A string comparison, which orders correctly only because every year has the same
        ' "yyyy-yy" form.
        If strAY >= "2017-18" Then
            ' From this year the arrears text box is hidden and the label reworded, so arrears are
            ' entered on the sheet instead.
            lblUnrialisedRent.Text = "2.  Rent of earlier years Realized u/s 25A/AA or Arrears of Rent u/s 25B after Deducting 30%"
            txtArrearsRent.Visible = False
            Label4.Visible = False
            sprHP_Sheet1.Cells(29, 0).Note = "1.Assessee is Individual." & vbCrLf & _
                "2.Loan taken for acquisition of Residential House Property." & vbCrLf & _
                "3.Does not any Residential House Property on the date of sanction of loan." & vbCrLf & _
                "4.Loan sanctioned during 01/04/2016 and 31/03/2017." & vbCrLf & _
                "5.Loan amount  does not exceed Rs. 35 Lakh " & vbCrLf & _
                "6.Value of Residential Property does not exceed 50 Lakhs."
            sprHP_Sheet1.Cells(31, 0).Note = "80EE=(Interest Payable-deduction claimed u/s 24)Maximum deduction :Rs. 50,000"
        End If
        ''''''''''''For New Regime

        If strAY >= "2021-22" Then
            Dim objNewRegime As New clsNewRegimeInc
            ' Passes the two totals that LoadHPData has just computed, so it must run after that
            ' call.
            objNewRegime.MatchIncome(Val(txtHPIncome.Text), Val(txtNewTaxRegime.Text))
            objNewRegime.VisibleNewRegimeText("HP")
        End If

        ' Runs after every load step, so anything it resets reflects the loaded values rather than
        ' an empty form.
        Call ResetChanges(FormChangedComponent1)
L0:     Exit Sub
L1:     ClsError.LogError("frmHouseProperty - frmHouseProperty_Load") : ClsError.ReportErrors() : Resume L0
    End Sub
    Private Sub LoadHPData()
        On Error GoTo L1
        Dim dt1 As DataTable, j As Integer
        Dim colcntr As Integer, [cType] As TextCellType
        Dim intNo As Integer
        ' The first query reads the single row of form-level values; when no row exists, the text
        ' boxes keep their designer values.
        StrSql = "select * from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = GetTable(StrSql)
        If dt1.Rows.Count > 0 Then
            txtHPShareFromAOP.Text = dt1.Rows(0).Item("HPShareFromAOP").ToString
            txtHPShareFromAOPDesc.Text = dt1.Rows(0).Item("HPShareFromAOPDesc").ToString
            txtUnrealisedRent.Text = dt1.Rows(0).Item("UnrealisedRent").ToString
            txtArrearsRent.Text = dt1.Rows(0).Item("ArrearsRent").ToString
            cboNoOfProperty.Text = dt1.Rows(0).Item("NoProperty").ToString
        End If
        StrSql = "select * from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' " & " order by SrNo"
        ' Clear and then a new DataTable are both overwritten by the next GetTable result, so only
        ' the second query's rows are used.
        dt1.Clear()
        dt1 = New DataTable
        dt1 = GetTable(StrSql)
        ' Property data starts in column 1 because column 0 holds the labels; colcntr is always j
        ' + 1.
        colcntr = 1
        For j = 0 To dt1.Rows.Count - 1
            If j >= 1 Then
                sprHP_Sheet1.Columns(j).Visible = True
                sprHP_Sheet1.Columns(j).Width = 112
            End If
            sprHP_Sheet1.Cells(0, colcntr).Text = dt1.Rows(j).Item("PropertyType").ToString
            sprHP_Sheet1.Cells(1, colcntr).Text = dt1.Rows(j).Item("Address").ToString
            ' Address text can be long, so the row height is recalculated after each property's
            ' address is written.
            sprHP_Sheet1.Rows(1).Height = sprHP_Sheet1.Rows(1).GetPreferredHeight
            sprHP_Sheet1.Cells(2, colcntr).Text = dt1.Rows(j).Item("City").ToString
            sprHP_Sheet1.Cells(3, colcntr).Text = dt1.Rows(j).Item("PIN").ToString
            sprHP_Sheet1.Cells(4, colcntr).Text = dt1.Rows(j).Item("State").ToString
            sprHP_Sheet1.Cells(5, colcntr).Text = dt1.Rows(j).Item("IsPropertyCoOwned").ToString
            sprHP_Sheet1.Cells(6, colcntr).Text = dt1.Rows(j).Item("YourPercentage").ToString
            sprHP_Sheet1.Cells(8, colcntr).Text = dt1.Rows(j).Item("PercentLetOut").ToString
            sprHP_Sheet1.Cells(9, colcntr).Text = dt1.Rows(j).Item("PercentSO").ToString
            ' Row 9 value exactly 1 with the new regime from 2021-22 marks the interest cell on
            ' row 20 in red.
            If Val(dt1.Rows(j).Item("PercentSO").ToString) = 1 And strAY >= "2021-22" And blnNewTaxRegime Then
                sprHP_Sheet1.Cells(20, colcntr).BackColor = Color.Red
            End If
            sprHP_Sheet1.Cells(10, colcntr).Text = dt1.Rows(j).Item("PercentBuss").ToString
            sprHP_Sheet1.Cells(11, colcntr).Text = dt1.Rows(j).Item("AnnualLatableValue").ToString
            sprHP_Sheet1.Cells(12, colcntr).Text = dt1.Rows(j).Item("RentReceived").ToString
            If IIf(IsDBNull(dt1.Rows(j).Item("DeemedTobeLetout").ToString), "", dt1.Rows(j).Item("DeemedTobeLetout").ToString) = "Deemed to be let out" Then
                [cType] = New FarPoint.Win.Spread.CellType.TextCellType
                sprHP_Sheet1.Cells(12, colcntr).CellType = [cType]
                sprHP_Sheet1.Cells(12, colcntr).Text = "Deemed to be let out"
                sprHP_Sheet1.Cells(12, colcntr).Tag = "Deemed to be let out"
            End If
            sprHP_Sheet1.Cells(13, colcntr).Text = dt1.Rows(j).Item("UnRealizedRent").ToString
            sprHP_Sheet1.Cells(14, colcntr).Text = dt1.Rows(j).Item("MunicipalTax").ToString
            sprHP_Sheet1.Cells(15, colcntr).Text = dt1.Rows(j).Item("NetAnnualValue").ToString
            sprHP_Sheet1.Cells(16, colcntr).Text = dt1.Rows(j).Item("InHandHPInc").ToString
            sprHP_Sheet1.Cells(17, colcntr).Text = dt1.Rows(j).Item("AnnualValue24").ToString
            sprHP_Sheet1.Cells(20, colcntr).Text = dt1.Rows(j).Item("Interest").ToString
            ' The interest cell's Tag keeps the stored total deduction apart from the interest
            ' shown in its text.
            sprHP_Sheet1.Cells(20, colcntr).Tag = dt1.Rows(j).Item("TotalDeduction").ToString
            sprHP_Sheet1.Cells(21, colcntr).Text = dt1.Rows(j).Item("CapBorrowedDuring").ToString
            If sprHP_Sheet1.Cells(21, colcntr).Text = "" Then sprHP_Sheet1.Cells(21, colcntr).Text = "after 01/04/1999"
            sprHP_Sheet1.Cells(22, colcntr).Text = dt1.Rows(j).Item("PreConstInt").ToString
            sprHP_Sheet1.Cells(23, colcntr).Text = Val(dt1.Rows(j).Item("CapitalBorrowed").ToString)
            sprHP_Sheet1.Cells(24, colcntr).Text = dt1.Rows(j).Item("IntRate").ToString
            sprHP_Sheet1.Cells(25, colcntr).Text = dt1.Rows(j).Item("BorrowingDate").ToString
            sprHP_Sheet1.Cells(26, colcntr).Text = dt1.Rows(j).Item("RepayDate").ToString
            sprHP_Sheet1.Cells(27, colcntr).Text = dt1.Rows(j).Item("ArrearsRent").ToString
            sprHP_Sheet1.Cells(28, colcntr).Text = dt1.Rows(j).Item("HPInc").ToString

            If strAY >= "2021-22" Then
                ' Under the new regime, a property with row 9 equal to 1 that is not deemed let
                ' out gets zero interest and zero income, and the new-regime borrowed amount is
                ' kept in the Tag of row 21.
                If blnNewTaxRegime And Val(sprHP_Sheet1.Cells(9, colcntr).Value) = 1 And sprHP_Sheet1.Cells(12, colcntr).Text <> "Deemed to be let out" Then
                    sprHP_Sheet1.Cells(20, colcntr).Text = 0
                    sprHP_Sheet1.Cells(28, colcntr).Text = 0
                    sprHP_Sheet1.Cells(21, colcntr).Tag = Val(dt1.Rows(j).Item("CapitalBorrowedNewRegime").ToString)
                Else
                    ' Otherwise the interest cell shows the stored interest when capital was
                    ' borrowed; when it was not, it shows the new-regime borrowed amount.
                    If Val(dt1.Rows(j).Item("CapitalBorrowed").ToString) > 0 Then
                        sprHP_Sheet1.Cells(20, colcntr).Text = Val(dt1.Rows(j).Item("Interest").ToString)
                    Else
                        sprHP_Sheet1.Cells(20, colcntr).Text = Val(dt1.Rows(j).Item("CapitalBorrowedNewRegime").ToString)
                    End If
                End If

            End If
            sprHP_Sheet1.Cells(29, colcntr).Text = dt1.Rows(j).Item("Deduction80EEApplicable").ToString
            sprHP_Sheet1.Cells(30, colcntr).Text = dt1.Rows(j).Item("Deduction80EEAmount").ToString
            sprHP_Sheet1.Cells(32, colcntr).Text = dt1.Rows(j).Item("CountryName").ToString
            sprHP_Sheet1.Cells(33, colcntr).Text = dt1.Rows(j).Item("ZipCode").ToString
            sprHP_Sheet1.Cells(34, colcntr).Text = dt1.Rows(j).Item("PropertyOwner").ToString
            colcntr = colcntr + 1
        Next
        ' colcntr starts at 1 and only grows, so this is always true; with no property rows the
        ' active cell is label column 0.
        If colcntr > 0 Then
            sprHP_Sheet1.SetActiveCell(0, colcntr - 1)
        End If
        ' Both totals restart at zero and add row 28 of columns 1 to the number in
        ' cboNoOfProperty, so columns beyond that count are ignored.
        txtHPIncome.Text = 0
        txtNewTaxRegime.Text = 0
        For intNo = 1 To Val(cboNoOfProperty.Text)
            txtHPIncome.Text = Val(txtHPIncome.Text) + Val(sprHP_Sheet1.Cells(28, intNo).Value)
            If strAY >= "2021-22" Then
                ' Only properties whose row 9 is not 1 count toward the new-regime total; for
                ' example, incomes of -200000 with row 9 = 1 and 120000 give a total of -80000 but
                ' a new-regime figure of 120000.
                If Val(sprHP_Sheet1.Cells(9, intNo).Value) <> 1 Then
                    txtNewTaxRegime.Text = Val(txtNewTaxRegime.Text) + Val(sprHP_Sheet1.Cells(28, intNo).Value)
                End If
            End If
        Next
        ' Form-level unrealised rent and arrears are added to the summed total only, not to the
        ' new-regime figure.
        txtHPIncome.Text = Val(txtHPIncome.Text) + Val(txtUnrealisedRent.Text) + Val(txtArrearsRent.Text)

L0:     Exit Sub
L1:     ClsError.LogError("frmHouseProperty - LoadHPData()") : ClsError.ReportErrors() : Resume L0
    End Sub
    Private Sub DefaultSetting()
        On Error GoTo L1
        TextBackColor(Panel1)
        ' strFormStatus "True" opens a normal window over frmAssesseeIndex; otherwise the form is
        ' maximized.
        If strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        If blnNewTaxRegime Then
            Me.Text = "TaxPro IT - House Property - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen & " (Opted New Tax Regime)"
        Else
            Me.Text = "TaxPro IT - House Property - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen
        End If
        ' The property-count dropdown offers 1 to 100, while the sheet code only shows columns up
        ' to 20.
        For Cntr As Integer = 1 To 100
            cboNoOfProperty.Items.Add(Cntr.ToString)
        Next

        SetSpreadAlternatingRowColor(sprHP_Sheet1)
        ' Rows 23 to 26 (borrowed capital, rate and the two dates) start hidden; btnPre toggles
        ' them.
        sprHP_Sheet1.Rows(23).Visible = False
        sprHP_Sheet1.Rows(24).Visible = False
        sprHP_Sheet1.Rows(25).Visible = False
        sprHP_Sheet1.Rows(26).Visible = False
        TextBackColor(Me.btnPre)
        ' The row 30 amount is read-only for 2016-17 and editable for every other year.
        If strAY = "2016-17" Then
            sprHP_Sheet1.Rows(30).Locked = True
        Else
            sprHP_Sheet1.Rows(30).Locked = False
        End If
        ' Columns 1 to 20 start hidden, and LoadHPData shows them again as properties are loaded.
        For intNo As Integer = 0 To 20
            If intNo >= 1 Then
                sprHP_Sheet1.Columns(intNo).Visible = False
            End If
        Next
        For Each ctrl As Control In grbCrtl.Controls
            If TypeOf (ctrl) Is Button Then
                Dim btnControl As Button = ctrl
                MouseLeaveEvent(btnControl)
                ctrl = btnControl
            End If
        Next
        MouseLeaveEvent(btnCoOwnerClose)
        MouseLeaveEvent(btnCompute)
        MouseLeaveEvent(btnOtherDetails)
        MouseLeaveEvent(btnCoOwnerSave)
        MouseLeaveEvent(btnTenantSave)
        MouseLeaveEvent(btnTenatClose)
        ' Navigation flags start cleared; TsbNext stops when blnCntrl is True after compute and
        ' save.
        Me.blnNext = False : Me.blnBack = False : blnCntrl = False

        Dim cellType As New ComboBoxCellType
        Dim dt As DataTable, arr() As String
        ' The co-owner and tenant pickers list either every assessee or only the group chosen on
        ' frmAssesseeIndex, with apostrophes doubled for the SQL literal.
        If frmAssesseeIndex.cboGroup.Text = "All" Then
            StrSql = "Select AssesseeName,PAN,AadharNo from AssesseeInfo"
        Else
            StrSql = "Select AssesseeName,PAN,AadharNo from AssesseeInfo " & _
                     "where Assessee_Group='" & frmAssesseeIndex.cboGroup.Text.Replace("'", "''") & "'"
        End If
        dt = GetTable(StrSql)
        ' With no matching assessees, ReDim to -1 gives an empty array and the dropdown lists
        ' nothing.
        ReDim arr(dt.Rows.Count - 1)
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Each entry reads "name | PAN | Aadhaar", so one pick identifies the person by all
            ' three values.
            arr(i) = dt.Rows(i).Item("AssesseeName").ToString & " | " & dt.Rows(i).Item("PAN").ToString & _
                " | " & dt.Rows(i).Item("AadharNo").ToString
        Next
        cellType.Items = arr
        cellType.ListOffset = 0
        cellType.ListWidth = 0
        cellType.MaxDrop = 10
        cellType.Editable = True
        ' The same cell type object serves column 0 of both the co-owner and tenant sheets; the
        ' list stays editable for names not in it.
        sprCoOwner_Sheet1.Columns(0).CellType = cellType
        sprTenant_Sheet1.Columns(0).CellType = cellType
        cboNoOfProperty.Focus()
        ' The sheet is sized from Panel1, which has its final size only after the window state
        ' above is set.
        sprHP.Height = Panel1.Height - 80
        sprHP.Width = Panel1.Width - 50
L0:     Exit Sub
L1:     ClsError.LogError("frmHouseProperty - DefaultSetting()") : ClsError.ReportErrors() : Resume L0
    End Sub
    Private Sub btnPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPre.Click
        ' The button caption holds the toggle state: "+" means rows 23 to 26 are hidden and "-"
        ' means they are shown.
        If btnPre.Text = "+" Then
            sprHP_Sheet1.Rows(23).Visible = True
            sprHP_Sheet1.Rows(24).Visible = True
            sprHP_Sheet1.Rows(25).Visible = True
            sprHP_Sheet1.Rows(26).Visible = True
            btnPre.Text = "-"
        Else
            btnPre.Text = "+"
            sprHP_Sheet1.Rows(23).Visible = False
            sprHP_Sheet1.Rows(24).Visible = False
            sprHP_Sheet1.Rows(25).Visible = False
            sprHP_Sheet1.Rows(26).Visible = False
        End If
    End Sub
    Private Sub SaveData()
        On Error GoTo L1
        ' Property rows are saved first, and then the total in txtHPIncome is written to
        ' TaxDetails.
        Call SaveHPStandard()
        blnNext = True
        dtTaxDetails.Clear()
        ' The update runs before dtTaxDetails is reloaded, so the reloaded table holds the new
        ' HPIncome.
        StrSql = "Update TaxDetails Set HPIncome=" & Val(txtHPIncome.Text).ToString & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        dtTaxDetails = GetTable(strQsql)
        Call UpdateIncHeads("HP")
        frmIncomeHead.chkHP.Checked = True
        If strAY >= "2021-22" Then
            Dim objNewRegime As New clsNewRegimeInc
            ' Only the new-regime house-property total is passed; the remaining numeric arguments
            ' are zero.
            objNewRegime.UpdateTable(Val(txtNewTaxRegime.Text), "HP", 0, 0, 0, 0, 0, 0, 0)
        End If
        Call ResetChanges(FormChangedComponent1)
L0:     Exit Sub
L1:     ClsError.LogError("frmHouseProperty - SaveData") : ClsError.ReportErrors() : Resume L0
    End Sub
    Private Sub TsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbNext.Click
        On Error GoTo L1
        ' Compute runs before save so the saved totals match the current sheet.
        Call btnCompute_Click(sender, e)
        Call SaveData()
        ' If compute or save set blnCntrl, the form stays open and no other form is shown.
        If blnCntrl = True Then Exit Sub
        ' The next form is the first checked head in the order business, capital gains, other
        ' sources; if none is checked, the deductions form opens.
        If frmIncomeHead.chkBP.Checked = True Then
            frmBusiness.Show()
            frmBusiness.BringToFront()
        ElseIf frmIncomeHead.chkCG.Checked = True Then
            ' Capital gains from 2021-22 use frmCapitalGain; earlier years use frmCapitalGain19.
            If strAY >= "2021-22" Then
                frmCapitalGain.Show()
                frmCapitalGain.BringToFront()
            Else
                frmCapitalGain19.Show()
                frmCapitalGain19.BringToFront()
            End If
        ElseIf frmIncomeHead.chkOS.Checked = True Then
            frmOtherSource.Show()
            frmOtherSource.BringToFront()
        Else
            frmDeduction.Show()
            frmDeduction.BringToFront()
        End If
        frmAssesseeIndex.Visible = False
        Me.Visible = False
L0:     Exit Sub
L1:     ClsError.LogError("frmHouseProperty - TsbNext_Click") : ClsError.ReportErrors() : Resume L0
    End Sub
    Private Sub TsbBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbBack.Click
        Me.blnBack = True
        ' Going back opens the salary form when that head is checked; otherwise it opens the
        ' income-head list.
        If frmIncomeHead.chkSalary.Checked = True Then
            frmSalary.Show()
            frmSalary.BringToFront()
        Else
            frmIncomeHead.Show()
            frmIncomeHead.BringToFront()
        End If
        Me.Visible = False
    End Sub
    Private Sub TsbTDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbTDS.Click
        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()
        frmTDSDetails.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Hover and leave swap the button image for the green or violet image taken from
    ''' frmAssesseeIndex's buttons.
    ''' </summary>
    Private Sub MouseHoverEvent(ByRef btn As Button)
        btn.BackgroundImage = frmAssesseeIndex.btnGreen.BackgroundImage
    End Sub
    Private Sub MouseLeaveEvent(ByRef btn As Button)
        btn.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' Saving replaces this property's co-owners: existing rows for the assessee, year and HPNo
    ''' colNo are deleted, and then one row is added for each sheet row.
    ''' </summary>
    Private Sub btnSaveCoOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCoOwnerSave.Click
        On Error GoTo L1
        Dim dt As New DataTable, dr As DataRow
        Dim icntr As Integer
        StrSql = "Delete  FROM HPCownerDetails WHERE  AssesseeNo=" & intAssesseeNo.ToString & _
                " and AY='" & strAY & "' and HPNo=" & colNo.ToString & ""
        RunSql(StrSql)
        ' After the delete this select returns no rows; it supplies the table shape that new rows
        ' are built on and the query handed to UpdateDataSet.
        StrSql = "Select * From HPCownerDetails WHERE  AssesseeNo=" & intAssesseeNo.ToString & _
                " and AY='" & strAY & "' and HPNo=" & colNo.ToString & ""
        dt = GetTable(StrSql)
        ' Rows are taken up to NonEmptyRowCount, so a blank row between filled ones is still
        ' saved, with empty values.
        For icntr = 0 To sprCoOwner_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("HPNo") = colNo.ToString
            dr("NameOfCowner") = sprCoOwner_Sheet1.Cells(icntr, 0).Text
            dr("PANOfCowner") = sprCoOwner_Sheet1.Cells(icntr, 1).Text
            dr("SharePercent") = sprCoOwner_Sheet1.Cells(icntr, 2).Text
            dr("AadharOfCowner") = sprCoOwner_Sheet1.Cells(icntr, 3).Text
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)
        GroupBox1.Visible = False
        MsgBox("Data Saved Successfully")
L0:     Exit Sub
L1:     ClsError.LogError("frmHouseProperty - btnSaveCoOwner_Click") : ClsError.ReportErrors() : Resume L0
    End Sub

    Private Sub btnOtherDetails_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnOtherDetails.MouseHover, btnCompute.MouseHover, btnCoOwnerClose.MouseHover, btnCoOwnerSave.MouseHover
        ' sender is passed to a ByRef Button parameter, so the handler only works for Button
        ' controls, as listed in Handles.
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnCloseCoOwner_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnOtherDetails.MouseLeave, btnCompute.MouseLeave, btnCoOwnerClose.MouseLeave, btnCoOwnerSave.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

End Class
