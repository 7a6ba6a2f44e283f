' Keeps one employer's salary, allowance and perquisite data for the current assessee and
' assessment year. The constructor puts the change flag and tax-rate table in a known state. When
' the user enters a new employer column in the salary grid, the form is cleared and reloaded for
' that column. SaveSalaryData writes five tables in a fixed order. For each table it deletes the
' rows keyed by intAssesseeNo, strAY and the employer id, selects the same key to get an empty
' table with the right columns, adds rows from the grids or controls, and passes that same Select
' text to UpdateDataSet.
Imports WindowsApplication1.ClsGeneral
Imports WindowsApplication1.ClsFixedAssets
Imports WindowsApplication1.ClsSalaryDetails
Imports WindowsApplication1.ClsParking
Imports WindowsApplication1.ClsPropertyRentalIncome
Imports WindowsApplication1.modError
Imports WindowsApplication1.Connect
Imports WindowsApplication1.modCryptography

Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both fields are set before InitializeComponent builds the controls, so they hold known
    ''' values from the moment the form exists.
    ''' </summary>
    Public Sub New()
        ' A newly built form starts as unchanged.
        blnFormChang = False
        ' dtTaxRate is an empty DataTable from construction onward rather than Nothing.
        dtTaxRate = New DataTable
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Saves under the EmployerId passed in, not under intEmployerId. The order is
    ''' SalBasicAllowances, SalHRA, SalAssetUsePerk, SalAssetTranPerk, then SalPerk. Each Select
    ''' runs right after its Delete with the same key, so it returns no rows and serves only as a
    ''' schema template and as the command text UpdateDataSet uses to insert. Numeric cells and text
    ''' boxes go through Val, so blank or non-numeric input is stored as 0. Apostrophes in strAY are
    ''' doubled inside the SQL, but the raw strAY is written to the row.
    ''' </summary>
    Private Sub SaveSalaryData(ByVal intEmpId As Integer)
        ' Any runtime error jumps to L1. The tables are handled one after another, so tables
        ' finished before the failing step have already been deleted and rewritten, and later
        ' tables are not reached.
        On Error GoTo L1
1:      blnSave = False
2:      StrSql = "Delete from SalBasicAllowances where AssesseeNo=" & Trim(intAssesseeNo.ToString) & " and AY='" & Replace(strAY, "'", "''") & "' and EmployerId=" & Trim(intEmpId.ToString) & ""
3:      Call RunSql(StrSql)
        ' Reassigned to each GetTable result in turn, so it always carries the columns of the
        ' table being written at that moment.
        Dim dtEmployee As DataTable
        ' For the grid tables, each grid line gets a fresh row from NewRow. For SalPerk there is
        ' one row holding every perquisite field. Because the Delete has just removed the key, the
        ' Select finds zero rows, and 0 - 1 = -1 < 1 picks the NewRow branch and later Rows.Add.
        Dim dr As DataRow
        ' Runs from 0 to NonEmptyRowCount - 1 for each grid. If a grid has no non-empty rows, the
        ' loop body never runs, and only the Delete takes effect: clearing a grid on screen
        ' removes that employer's stored rows for the table.
        Dim i As Int32
4:      StrSql = "Select * from SalBasicAllowances where AssesseeNo=" & Trim(intAssesseeNo.ToString) & " and AY='" & Replace(strAY, "'", "''") & "' and EmployerId=" & Trim(intEmpId.ToString) & ""
5:      dtEmployee = GetTable(StrSql)
6:      For i = 0 To sprAllowance_Sheet1.NonEmptyRowCount - 1
7:          If sprAllowance_Sheet1.Cells(i, 0).Text = "" Then GoTo next_i
8:          dr = dtEmployee.NewRow
10:         dr.Item("AssesseeNo") = Trim(intAssesseeNo.ToString)
11:         dr.Item("AY") = strAY
12:         dr.Item("EmployerId") = intEmpId
13:         dr.Item("SalDetails") = sprAllowance_Sheet1.Cells(i, 0).Text
14:         dr.Item("Months") = Val(sprAllowance_Sheet1.Cells(i, 1).Value)
15:         dr.Item("SalAmount") = Val(sprAllowance_Sheet1.Cells(i, 2).Value)
16:         dr.Item("SalTotal") = Val(sprAllowance_Sheet1.Cells(i, 3).Value)
17:         dr.Item("Exempt") = Val(sprAllowance_Sheet1.Cells(i, 4).Value)
18:         dr.Item("NetSalary") = Val(sprAllowance_Sheet1.Cells(i, 5).Value)
19:         dr.Item("Remark") = sprAllowance_Sheet1.Cells(i, 6).Text
20:         dtEmployee.Rows.Add(dr)
' Target for allowance lines whose first cell is blank. It sits just before Next, so such a line
' is skipped and the loop moves on. For example, a line with an amount of 5000 but no description
' is dropped. Only the allowance loop filters rows this way; the HRA and asset loops add every row
' up to NonEmptyRowCount.
next_i:
22:     Next
23:     Call UpdateDataSet(StrSql, dtEmployee)
24:     StrSql = "Delete from SalHRA where AssesseeNo=" & Trim(intAssesseeNo.ToString) & " and AY='" & Replace(strAY, "'", "''") & "' and EmployerId=" & Trim(intEmpId.ToString) & ""
25:     Call RunSql(StrSql)
26:     StrSql = "Select * from SalHRA where AssesseeNo=" & Trim(intAssesseeNo.ToString) & " and AY='" & Replace(strAY, "'", "''") & "' and EmployerId=" & Trim(intEmpId.ToString) & ""
27:     dtEmployee.Clear()
28:     dtEmployee = New DataTable
29:     dtEmployee = GetTable(StrSql)
30:     For i = 0 To sprHRA_Sheet1.NonEmptyRowCount - 1
31:         dr = dtEmployee.NewRow
32:         dr.Item("AssesseeNo") = Trim(intAssesseeNo.ToString)
33:         dr.Item("AY") = strAY
34:         dr.Item("EmployerId") = intEmpId
35:         dr.Item("NoMonth") = sprHRA_Sheet1.Cells(i, 0).Text
36:         dr.Item("HRAReceived") = Val(sprHRA_Sheet1.Cells(i, 1).Value)
37:         dr.Item("SalaryRecived") = Val(sprHRA_Sheet1.Cells(i, 2).Value)
38:         dr.Item("RentPaid") = Val(sprHRA_Sheet1.Cells(i, 3).Value)
39:         dr.Item("HARPerMonth") = Val(sprHRA_Sheet1.Cells(i, 4).Value)
40:         dr.Item("Salary") = Val(sprHRA_Sheet1.Cells(i, 5).Value)
41:         dr.Item("ExcessOfRent") = Val(sprHRA_Sheet1.Cells(i, 6).Value)
42:         dr.Item("HRAExemption") = Val(sprHRA_Sheet1.Cells(i, 7).Value)
43:         dtEmployee.Rows.Add(dr)
44:     Next
45:     Call UpdateDataSet(StrSql, dtEmployee)
46:     StrSql = "Delete from SalAssetUsePerk where AssesseeNo=" & Trim(intAssesseeNo.ToString) & " and AY='" & Replace(strAY, "'", "''") & "' and EmployerId=" & Trim(intEmpId.ToString) & ""
47:     Call RunSql(StrSql)
48:     StrSql = "Select * from SalAssetUsePerk where AssesseeNo=" & Trim(intAssesseeNo.ToString) & " and AY='" & Replace(strAY, "'", "''") & "' and EmployerId=" & Trim(intEmpId.ToString) & ""
49:     dtEmployee.Clear()
50:     dtEmployee = New DataTable
51:     dtEmployee = GetTable(StrSql)
52:     For i = 0 To sprAssetUsePerk_Sheet1.NonEmptyRowCount - 1
53:         dr = dtEmployee.NewRow
54:         dr.Item("AssesseeNo") = intAssesseeNo.ToString
55:         dr.Item("AY") = strAY
56:         dr.Item("EmployerId") = intEmpId.ToString
57:         dr.Item("AssetName") = sprAssetUsePerk_Sheet1.Cells(i, 0).Value
58:         dr.Item("CostToEmployer") = Val(sprAssetUsePerk_Sheet1.Cells(i, 1).Value)
59:         dr.Item("UsedForMonth") = Val(sprAssetUsePerk_Sheet1.Cells(i, 2).Value)
60:         dr.Item("HireCharges") = Val(sprAssetUsePerk_Sheet1.Cells(i, 3).Value)
61:         dr.Item("PaidByEmp") = Val(sprAssetUsePerk_Sheet1.Cells(i, 4).Value)
62:         dtEmployee.Rows.Add(dr)
63:     Next
64:     Call UpdateDataSet(StrSql, dtEmployee)


65:     StrSql = "Delete from SalAssetTranPerk where AssesseeNo=" & Trim(intAssesseeNo.ToString) & " and AY='" & Replace(strAY, "'", "''") & "' and EmployerId=" & Trim(intEmpId.ToString) & ""
66:     Call RunSql(StrSql)
67:     StrSql = "Select * from SalAssetTranPerk where AssesseeNo=" & Trim(intAssesseeNo.ToString) & " and AY='" & Replace(strAY, "'", "''") & "' and EmployerId=" & Trim(intEmpId.ToString) & ""
68:     dtEmployee.Clear()
69:     dtEmployee = New DataTable
70:     dtEmployee = GetTable(StrSql)
71:     For i = 0 To sprAssetPerk_Sheet1.NonEmptyRowCount - 1
72:         dr = dtEmployee.NewRow
73:         dr.Item("AssesseeNo") = intAssesseeNo.ToString
74:         dr.Item("AY") = strAY
75:         dr.Item("EmployerId") = intEmpId.ToString
76:         dr.Item("AssetType") = sprAssetPerk_Sheet1.Cells(i, 0).Text
77:         dr.Item("CostToEmployer") = sprAssetPerk_Sheet1.Cells(i, 1).Text
78:         dr.Item("UsedForYear") = sprAssetPerk_Sheet1.Cells(i, 2).Text
79:         dr.Item("NormalWear") = Val(sprAssetPerk_Sheet1.Cells(i, 3).Value)
80:         dr.Item("WrittenDownValue") = Val(sprAssetPerk_Sheet1.Cells(i, 4).Value)
81:         dr.Item("RecoveredAmount") = Val(sprAssetPerk_Sheet1.Cells(i, 5).Value)
82:         dr.Item("TaxablePerk") = Val(sprAssetPerk_Sheet1.Cells(i, 6).Value)
83:         dtEmployee.Rows.Add(dr)
84:     Next
85:     Call UpdateDataSet(StrSql, dtEmployee)

86:     StrSql = "Delete from SalPerk where AssesseeNo=" & Trim(intAssesseeNo.ToString) & " and AY='" & Replace(strAY, "'", "''") & "' and EmployerId=" & Trim(intEmpId.ToString) & ""
87:     Call RunSql(StrSql)
88:     StrSql = "select * from SalPerk  where AssesseeNo=" & Trim(intAssesseeNo.ToString) & " and AY='" & Replace(strAY, "'", "''") & "' and EmployerId=" & Trim(intEmpId.ToString) & ""
89:     dtEmployee.Clear()
90:     dtEmployee = New DataTable
91:     dtEmployee = GetTable(StrSql)
92:     If dtEmployee.Rows.Count - 1 < 1 Then
93:         dr = dtEmployee.NewRow
94:     Else
95:         dr = dtEmployee.Rows(0)
96:     End If
97:     dr.Item("AssesseeNo") = Trim(intAssesseeNo.ToString)
98:     dr.Item("AY") = strAY
99:     dr.Item("EmployerId") = intEmpId.ToString
100:    dr.Item("MonthlyPension") = Val(txtPenUncommuted.Text)
101:    dr.Item("PensionGovt") = Val(txtPenCommutedGovt.Text)
102:    dr.Item("PenCommutedNGovt") = Val(txtPenCommutedNGovt.Text)
103:    dr.Item("PensionGratuity") = Val(txtPenGratuity.Text)
104:    dr.Item("PenExempt") = Val(txtPenExempt.Text)
105:    dr.Item("PensionAmt") = Val(txtPenTotal.Text)
106:    If chkAccomodation.Checked Then
107:        dr.Item("AccomodationPerk") = "True"
108:        dr.Item("CityPopulation") = cboPopulation.Text
109:    Else
110:        dr.Item("AccomodationPerk") = "False"
111:        dr.Item("CityPopulation") = cboPopulation.Text
112:    End If
113:    dr.Item("AccoGovtEmp") = IIf(rdoAccoGovtEmp.Checked = True, True, False)
114:    dr.Item("AccoOther") = IIf(rdoAccoOther.Checked = True, True, False)
115:    dr.Item("AccoEmpRemoteArea") = IIf(rdooptAccoEmpRemoteArea.Checked = True, True, False)
116:    dr.Item("AccoOwned") = IIf(rdoAccoOwned.Checked = True, True, False)
117:    dr.Item("AccoHired") = IIf(rdoAccoHired.Checked = True, True, False)
118:    dr.Item("AccoInHotel") = IIf(rdoAccoInHotel.Checked = True, True, False)
119:    dr.Item("Unfurnished") = IIf(rdoFurnished.Checked = True, True, False)
120:    dr.Item("Furnished") = IIf(rdoUnfurnished.Checked = True, True, False)
121:    dr.Item("FurnitureHire") = Val(txtFurnitureHire.Text)
122:    dr.Item("FurnitureCost") = Val(txtFurnitureCost.Text)
123:    dr.Item("RentGovt") = Val(txtRentGovt.Text)
124:    dr.Item("RentFreeAccoM") = Val(txtRentFreeAccoM.Text)
125:    dr.Item("RentChargedbyEyer") = Val(txtRentChargedbyEyer.Text)
126:    dr.Item("MotorCarPerk") = IIf(chkMotorCar.Checked = True, True, False)
127:    dr.Item("MotorCar") = IIf(rdoMotorCar.Checked = True, True, False)
128:    dr.Item("MotorCycle") = IIf(rdoMotorCycle.Checked = True, True, False)
129:    dr.Item("OwnEmployer") = IIf(rdoOwnEmployer.Checked = True, True, False)
130:    dr.Item("OwnEmployee") = IIf(rdoOwnEmployee.Checked = True, True, False)
131:    dr.Item("MaintEmployer") = IIf(rdoMaintEmployer.Checked = True, True, False)
132:    dr.Item("MaintEmployee") = IIf(rdoMaintEmployee.Checked = True, True, False)
133:    dr.Item("BothPourpose") = IIf(rdoBothPourpose.Checked = True, True, False)
134:    dr.Item("PrivatePourpose") = IIf(rdoPrivatePourpose.Checked = True, True, False)
135:    dr.Item("Below16Lit") = IIf(rdoBelow16Lit.Checked = True, True, False)
136:    dr.Item("Above16Lit") = IIf(rdoAbove16Lit.Checked = True, True, False)
137:    dr.Item("DriverProvided") = IIf(chkDriverProvided.Checked = True, True, False)
138:    dr.Item("ActualMotorExp") = Val(txtActualMotorExp.Text)
139:    dr.Item("DepreciationOnCar") = Val(txtDepreciationOnCar.Text)
140:    dr.Item("CarForMonths") = Val(txtCarForMonths.Text)

141:    dr.Item("GasPerk") = IIf(chkGas.Checked = True, True, False)
142:    dr.Item("GasAmountPaid") = Val(txtGasAmountPaid.Text)
143:    dr.Item("GasMfgCost") = Val(txtGasMfgCost.Text)
144:    dr.Item("GasAmtByEmployee") = Val(txtGasAmtByEmployee.Text)

145:    dr.Item("FreeEduPerk") = IIf(chkFreeEdu.Checked = True, True, False)
146:    dr.Item("EduCost1") = Val(txtEduCost1.Text)
147:    dr.Item("EduCost2") = Val(txtEduCost2.Text)
148:    dr.Item("EduCostByEmployee") = Val(txtEduCostByEmployee.Text)

149:    dr.Item("AssetUsePerk") = IIf(chkAssetUsePerk.Checked = True, True, False)
150:    dr.Item("ServantsPerk") = IIf(chkServants.Checked = True, True, False)
151:    dr.Item("ServantSalEmployer") = Val(txtServantSalEmployer.Text)
152:    dr.Item("ServantSalEmployee") = Val(txtServantSalEmployee.Text)

153:    dr.Item("MedicalFacilities") = IIf(chkMedicalFacilities.Checked = True, True, False)
154:    dr.Item("ApprovedHospital") = Val(txtApprovedHospital.Text)
155:    dr.Item("EmployerHospital") = Val(txtEmployerHospital.Text)
156:    dr.Item("OtherHospital") = Val(txtOtherHospital.Text)
157:    dr.Item("MedInsu") = Val(txtMedInsu.Text)
158:    If chkArrears.Checked Then
159:        dr.Item("Arrears") = True
160:    Else
161:        dr.Item("Arrears") = False
162:    End If
163:    If chkCompensation.Checked Then
164:        dr.Item("Compensation") = True
165:    Else
166:        dr.Item("Compensation") = False
167:    End If
168:    dr.Item("MovableAssets") = IIf(chkAssetPerk.Checked = True, True, False)
169:    dr.Item("TotArrears") = dblGratuityExempt
170:    dr.Item("ArrearsToGPF") = dblVRSAmtExempt
171:    dr.Item("GiftPerk") = IIf(chkGiftPerk.Checked = True, True, False)
172:    dr.Item("GiftPerkAmt") = Val(txtGiftPerkAmt.Text)
173:    dr.Item("OtherPerk") = IIf(chkOtherPerk2.Checked = True, True, False)
174:    dr.Item("ContributionPerkAmt") = Val(txtSuperEmployerContribution.Text)
175:    dr.Item("EmpSuperAnnuation") = Val(txtSuperEmployeeContribution.Text)
176:    dr.Item("OtherPerkName") = txtOtherPerkName.Text
177:    dr.Item("OtherPerkAmt") = Val(txtOtherPerkAmt.Text)

178:    dr.Item("LeaveSalEncash") = IIf(chkLeaveSalEncash.Checked = True, True, False)
179:    dr.Item("LeaveSalNonGovt") = IIf(rdoLeaveSalNonGovt.Checked = True, True, False)
180:    dr.Item("LeaveSalGovt") = IIf(rdoLeaveSalGovt.Checked = True, True, False)
181:    dr.Item("RetireLeaveSal") = Val(txtRetireLeaveSal.Text)
182:    dr.Item("SalFor10MBefRet1") = Val(txtSalFor10MBefRet1.Text)
183:    dr.Item("ServiceRend") = Val(txtServiceRend.Text)
184:    dr.Item("LeaveDaysPerYear") = Val(txtLeaveDaysPerYear.Text)
185:    dr.Item("LeaveAvailed") = Val(txtLeaveAvailed.Text)

186:    dr.Item("InLieuOfSalary") = IIf(chkProfitInLieuOfSalary.Checked = True, True, False)
187:    dr.Item("ProfitInLieuOfSalary") = txtProfitInLieuOfSalary.Text
188:    dr.Item("ProfitInLieuOfSalaryAmt") = Val(txtProfitInLieuOfSalaryAmt.Text)
189:    dr.Item("Gratuity") = IIf(chkGratuity.Checked = True, True, False)
190:    dr.Item("GratuityGA1972") = IIf(rdoGratuityGA1972.Checked = True, True, False)
191:    dr.Item("GratuityGovt") = IIf(rdoGratuityGovt.Checked = True, True, False)
192:    dr.Item("GratuityOtherEmp") = IIf(rdoGratuityOtherEmp.Checked = True, True, False)

193:    dr.Item("GratuityRec") = Val(txtGratuityRec.Text)
194:    dr.Item("SalDrawnBefore") = Val(txtSalDrawnBefore.Text)
195:    dr.Item("PeriodServiceY") = Val(txtPeriodServiceY.Text)
196:    dr.Item("PeriodServiceM") = Val(txtPeriodServiceM.Text)

197:    dr.Item("VRS") = IIf(chkVRS.Checked = True, True, False)
198:    dr.Item("VRSAmt") = Val(txtVRSAmt.Text)
199:    dr.Item("VRSCompletedYrsOfSrv") = Val(txtVRSCompletedYrsOfSrv.Text)
200:    dr.Item("VRSAge") = Val(txtVRSAge.Text)
201:    dr.Item("VRSBalMonOfSrv") = Val(txtVRSBalMonOfSrv.Text)
202:    dr.Item("VRSLastSalary") = Val(txtVRSLastSalary.Text)
204:    dr.Item("PT") = Val(txtProfTax.Text)

205:    If dtEmployee.Rows.Count - 1 < 1 Then
206:        dtEmployee.Rows.Add(dr)
207:    Else
208:        dtEmployee.AcceptChanges()
209:    End If

210:    Call UpdateDataSet(StrSql, dtEmployee)

212:    dtEmployee.Dispose()
' Shared exit, reached by falling through after the last save and by Resume from the error
' handler.
L0:
213:    Exit Sub
' Error handler for every step of the save, including the Delete statements, the Select loads and
' the row assignments.
L1:
        ' The text names the form and method so the logged entry shows where the failure came
        ' from.
        ClsError.LogError("frmSalary - SaveSalaryData()")
        ' Runs after LogError, so the report covers the error just logged.
        ClsError.ReportErrors()
        ' Resume clears the error state and continues at L0, so the method returns normally to its
        ' caller. On this path the remaining tables are not written and the Dispose call is
        ' skipped.
        Resume L0
    End Sub


    ''' <summary>
    ''' Treats each column of the salary grid after column 0 as one employer, with the column index
    ''' used as the employer id.
    ''' </summary>
    Private Sub sprSalaryDetails_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprSalaryDetails.EnterCell
        ' Entering column 0 does nothing, so the loaded employer and the label stay as they were.
        If e.Column > 0 Then
            ' Reloads only when the column differs from the one already loaded. Moving between
            ' rows of the same column keeps whatever is on the form.
            If intEmployerId <> e.Column Then
                ' Updated before the clear and load, so intEmployerId already names the new column
                ' when LoadSalaryData is called.
                intEmployerId = e.Column
                ' Clearing runs before loading, so the load starts from an emptied form instead of
                ' the previous employer's values.
                ClearSalaryForm()
                ' Receives the column index as the employer id, the same kind of value
                ' SaveSalaryData stores as EmployerId.
                LoadSalaryData(intEmployerId)
            End If
            ' Runs on every entry into an employer column, even when no reload happened, and shows
            ' the text from row 0 of that column. The doubled ampersand appears as a single "&" in
            ' a label that uses mnemonics.
            lblBasic.Text = "Basic && Allowances From - " & sprSalaryDetails_Sheet1.Cells(0, intEmployerId).Text
        End If

    End Sub


End Class
