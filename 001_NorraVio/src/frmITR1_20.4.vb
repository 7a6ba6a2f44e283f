' Fills the return form's controls from the assessee's stored records. The sections run in a fixed
' order: identity and address details from dtAssesseeInfo, then bank accounts into the Schedule BA
' grid, then residential-status answers, salary, house property, and finally other-source and
' exempt income rows. Each section queries by intAssesseeNo, and by strAY for tables kept per
' year, through Connect.GetTable or Connect.Getsqlvalue. The results are written straight into
' text boxes, combo boxes and spread sheets, and the grids are grown one row at a time as data
' arrives. It reads dtTaxDetails.Rows(0) directly, so dtTaxDetails must already hold a row. It
' finishes by calling the sprOS and sprExemptIncome change handlers so their dependent figures are
' recomputed from the newly filled grids.
Imports NorraVio.TPITRMod1
Imports FarPoint.Win.Spread
Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is cleared first, and every summed field adds onto its current text, so a second
    ''' call on the same form instance adds each salary, house-property and exemption amount again.
    ''' </summary>
    Private Sub FillGeneralInfo_Sal_HP_OS_Exempt()
        ''--GENERAL Info, Schedule BA , Schedule S 
        Dim i As Short
        ' Only the first row is used; with no row the identity and address controls keep whatever
        ' they already held.
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtFirstName.Text = dtAssesseeInfo.Rows(0)("FirstName").ToString()
            txtMiddleName.Text = dtAssesseeInfo.Rows(0)("MiddleName").ToString()
            txtLastName.Text = dtAssesseeInfo.Rows(0)("LastName").ToString()
            ' A boolean column's ToString gives "True", so when a representative is flagged, the
            ' verification name, father's name and PAN come from the Rep columns; txtPAN below
            ' always takes the assessee's own PAN.
            If dtAssesseeInfo.Rows(0)("RepFlag").ToString() = "True" Then
                txtFullName.Text = dtAssesseeInfo.Rows(0)("RepName").ToString()
                txtFatherName.Text = dtAssesseeInfo.Rows(0)("RepFatherName").ToString()
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0)("RepPAN").ToString()
            Else
                txtFullName.Text = dtAssesseeInfo.Rows(0)("AssesseeName").ToString()
                txtFatherName.Text = dtAssesseeInfo.Rows(0)("FatherName").ToString()
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0)("PAN").ToString()
            End If
            cboCapacity.Text = dtAssesseeInfo.Rows(0)("AuthCap").ToString()
            ' A blank stored capacity falls back to the self option.
            If cboCapacity.Text = "" Then cboCapacity.Text = "S-Self"

            mskDOB.Text = dtAssesseeInfo.Rows(0)("DOB").ToString()
            txtPAN.Text = dtAssesseeInfo.Rows(0)("PAN").ToString()
            txtAadharNo.Text = dtAssesseeInfo.Rows(0)("AadharNo").ToString()
            txtAadharId.Text = dtAssesseeInfo.Rows(0)("AadharEnrollId").ToString()
            ' A blank flag, which includes a DBNull column, or "False" selects the PA address
            ' columns; any other value selects the RA columns, and the filing place follows the
            ' chosen town.
            If dtAssesseeInfo.Rows(0)("ResAddressFlag").ToString() = "" Or dtAssesseeInfo.Rows(0)("ResAddressFlag").ToString() = "False" Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0)("PAFlat").ToString()
                txtAddress2.Text = dtAssesseeInfo.Rows(0)("PAPremises").ToString()
                txtAddress3.Text = dtAssesseeInfo.Rows(0)("PARoad").ToString()
                txtAddress4.Text = dtAssesseeInfo.Rows(0)("PAArea").ToString()
                txtCity.Text = dtAssesseeInfo.Rows(0)("PATown").ToString()
                txtPIN.Text = dtAssesseeInfo.Rows(0)("PAPin").ToString()
                cboState.Text = dtAssesseeInfo.Rows(0)("PAState").ToString()
                txtFormPlace.Text = dtAssesseeInfo.Rows(0)("PATown").ToString()
            Else
                txtAddress1.Text = dtAssesseeInfo.Rows(0)("RAFlat").ToString()
                txtAddress2.Text = dtAssesseeInfo.Rows(0)("RAPremises").ToString()
                txtAddress3.Text = dtAssesseeInfo.Rows(0)("RARoad").ToString()
                txtAddress4.Text = dtAssesseeInfo.Rows(0)("RAArea").ToString()
                txtCity.Text = dtAssesseeInfo.Rows(0)("RATown").ToString()
                txtPIN.Text = dtAssesseeInfo.Rows(0)("RAPin").ToString()
                cboState.Text = dtAssesseeInfo.Rows(0)("RAState").ToString()
                txtFormPlace.Text = dtAssesseeInfo.Rows(0)("rATown").ToString()
            End If
            ' Only the PSU and NA codes are translated to display text; other values pass through
            ' unchanged, and the salary section below may still replace the result.
            Select Case dtAssesseeInfo.Rows(0)("EmpCat").ToString()
                Case ("PSU")
                    cboEmployerCategory.Text = "Public Sector Unit"
                Case ("NA")
                    cboEmployerCategory.Text = "Not Applicable"
                Case Else
                    cboEmployerCategory.Text = dtAssesseeInfo.Rows(0)("EmpCat").ToString
            End Select
            If cboEmployerCategory.Text = "" Then cboEmployerCategory.Text = "Not Applicable"
            txtMobileNo1.Text = dtAssesseeInfo.Rows(0)("PAMobileNo").ToString()
            txtEmail.Text = Trim(dtAssesseeInfo.Rows(0)("eFileMail").ToString())
            ' Kept in a form-level field rather than shown in a control.
            strefilingPwd = dtAssesseeInfo.Rows(0)("eFilePwd").ToString
        End If

        ' Bank rows fill the grid first, and SchBBank rows then continue from the same RowIndex,
        ' so both account lists share one grid in that order.
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        Dim dtGridDatatable = Connect.GetTable(strsql)
        Dim RowIndex As Short = 0
        For i = 0 To dtGridDatatable.Rows.Count - 1
            ' The grid grows whenever RowIndex reaches its last row, which keeps one empty row at
            ' the bottom; e.g. RowCount 2 and RowIndex 1 gives 1 >= 1, so RowCount becomes 3, row
            ' 1 is written and row 2 stays blank.
            If RowIndex >= sprSchBA_Sheet1.RowCount - 1 Then
                sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1
            End If
            sprSchBA_Sheet1.Cells(RowIndex, 0).Text = Trim(dtGridDatatable.Rows(i)("IFSCCode").ToString)
            sprSchBA_Sheet1.Cells(RowIndex, 1).Text = dtGridDatatable.Rows(i)("BankName").ToString
            sprSchBA_Sheet1.Cells(RowIndex, 2).Text = dtGridDatatable.Rows(i)("AccountNumber").ToString
            ' A lone account is always marked Yes for refund whatever its ECS value; with several
            ' accounts, only those with ECS exactly "Y" are marked Yes.
            If dtGridDatatable.Rows.Count = 1 Then
                sprSchBA_Sheet1.Cells(RowIndex, 3).Text = "Yes"
            Else
                If dtGridDatatable.Rows(i)("ECS").ToString = "Y" Then
                    sprSchBA_Sheet1.Cells(RowIndex, 3).Text = "Yes"
                Else
                    sprSchBA_Sheet1.Cells(RowIndex, 3).Text = "No"
                End If
            End If
            RowIndex = RowIndex + 1
        Next
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtGridDatatable.Clear()
        dtGridDatatable = New DataTable
        dtGridDatatable = Connect.GetTable(strsql)
        For i = 0 To dtGridDatatable.Rows.Count - 1
            If RowIndex >= sprSchBA_Sheet1.RowCount - 1 Then
                sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1
            End If
            sprSchBA_Sheet1.Cells(RowIndex, 0).Value = Trim(dtGridDatatable.Rows(i)("IFSC").ToString)
            sprSchBA_Sheet1.Cells(RowIndex, 1).Value = dtGridDatatable.Rows(i)("BankName").ToString
            sprSchBA_Sheet1.Cells(RowIndex, 2).Value = dtGridDatatable.Rows(i)("AccountNumber").ToString
            ' Accounts from SchBBank are always marked No.
            sprSchBA_Sheet1.Cells(RowIndex, 3).Text = "No"
            RowIndex = RowIndex + 1
        Next

        'Residential Status
        strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtGridDatatable = New DataTable
        dtGridDatatable = Connect.GetTable(strsql)
        ' Only the first stored status row for the year is shown.
        If dtGridDatatable.Rows.Count > 0 Then
            cboSevenProvo.Text = dtGridDatatable.Rows(0)("SevenProvo139YN").ToString
            cboDiposited1Crore.Text = dtGridDatatable.Rows(0)("Deposited1CroreYN").ToString
            txtDiposited1Crore.Text = dtGridDatatable.Rows(0)("Deposited1CroreAmt").ToString
            cboTravelExpenses.Text = dtGridDatatable.Rows(0)("TravelExpensesYN").ToString
            txtTravelExpenses.Text = dtGridDatatable.Rows(0)("TravelExpensesAmt").ToString
            cboElectric.Text = dtGridDatatable.Rows(0)("ElectricYN").ToString
            txtElectric.Text = dtGridDatatable.Rows(0)("ElectricAmt").ToString
        End If
        dtGridDatatable.Dispose()

        '- Added for filling sallary details 
        strsql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' SalaryForm16 rows take priority; SalMain is read only when SalaryForm16 has no row for
        ' the year.
        Dim dtSlaAddition As DataTable = Connect.GetTable(strsql)
        Dim Resi23AYes As Boolean
        Dim dblAllowExempt As Double
        If dtSlaAddition.Rows.Count > 0 Then
            Dim strEmpType As String = ""
            For i = 0 To dtSlaAddition.Rows.Count - 1
                ' Each amount is added to the box's current numeric value, and the Double result
                ' is written back as text.
                txtSal.Text = Val(txtSal.Text) + Val(dtSlaAddition.Rows(i)("SalaryProvision").ToString)
                txtSalPer.Text = Val(txtSalPer.Text) + Val(dtSlaAddition.Rows(i)("ValuePerk").ToString)
                txtSalLieu.Text = Val(txtSalLieu.Text) + Val(dtSlaAddition.Rows(i)("ProfitLieo").ToString)
                txtSalAllow.Text = Val(txtSalAllow.Text) + Val(dtSlaAddition.Rows(i)("AllowanceExempt").ToString)
                ' Relief89 is summed into the 16(ia) box and the running total is capped at 50000
                ' after each row; e.g. rows of 40000 and 30000 give 70000, which is cut to 50000.
                txtSal16iaDed.Text = Val(txtSal16iaDed.Text) + Val(dtSlaAddition.Rows(i)("Relief89").ToString)
                If Val(txtSal16iaDed.Text) > 50000 Then
                    txtSal16iaDed.Text = 50000
                End If
                txtSal16iiDed.Text = Val(txtSal16iiDed.Text) + Val(dtSlaAddition.Rows(i)("EntertainmentAllow").ToString)
                txtSal16iiiDed.Text = Val(txtSal16iiiDed.Text) + Val(dtSlaAddition.Rows(i)("ProfTax").ToString)
                ' Any row with a non-zero exempt allowance causes the itemised allowance table to
                ' be loaded after the loop.
                If Val(dtSlaAddition.Rows(i)("AllowanceExempt").ToString) <> 0 Then
                    Resi23AYes = True
                End If
                ' Only the last row's employment type survives the loop, and when non-blank it
                ' overrides the employer category set earlier.
                strEmpType = dtSlaAddition.Rows(i)("EmplomentType").ToString
            Next
            If Trim(strEmpType) <> "" Then
                cboEmployerCategory.Text = strEmpType
            End If

            If Resi23AYes Then
                strsql = "select AllowDesc,AllowAmount from SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by SrNo"
                dtSlaAddition = New DataTable
                dtSlaAddition = Connect.GetTable(strsql)
                If dtSlaAddition.Rows.Count > 0 Then
                    For i = 0 To dtSlaAddition.Rows.Count - 1
                        ' This grid grows only when the index passes its last row, so no spare row
                        ' is kept; e.g. with RowCount 1, row 0 is written directly and i=1 raises
                        ' RowCount to 2.
                        If i > sprSalAllowance_Sheet1.RowCount - 1 Then
                            sprSalAllowance_Sheet1.RowCount = sprSalAllowance_Sheet1.RowCount + 1
                        End If
                        ' Descriptions beginning with "Sec" are used directly as the column-0
                        ' section; any other description goes under "Any Other", with the text in
                        ' column 1.
                        If dtSlaAddition.Rows(i)("AllowDesc").ToString.StartsWith("Sec") Then
                            sprSalAllowance_Sheet1.Cells(i, 0).Text = dtSlaAddition.Rows(i)("AllowDesc").ToString
                            sprSalAllowance_Sheet1.Cells(i, 1).Text = ""
                            sprSalAllowance_Sheet1.Cells(i, 2).Text = Val(dtSlaAddition.Rows(i)("AllowAmount").ToString)
                        Else
                            sprSalAllowance_Sheet1.Cells(i, 0).Text = "Any Other"
                            sprSalAllowance_Sheet1.Cells(i, 1).Text = dtSlaAddition.Rows(i)("AllowDesc").ToString
                            sprSalAllowance_Sheet1.Cells(i, 2).Text = Val(dtSlaAddition.Rows(i)("AllowAmount").ToString)
                        End If
                    Next
                End If
            End If
        Else
            ' SalMain is the fallback source, and its exempt allowances are summed into one figure
            ' instead of being itemised.
            strsql = "Select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtSlaAddition = New DataTable
            dtSlaAddition = Connect.GetTable(strsql)
            If dtSlaAddition.Rows.Count > 0 Then
                For i = 0 To dtSlaAddition.Rows.Count - 1
                    txtSal.Text = Val(txtSal.Text) + Val(dtSlaAddition.Rows(i)("BasicAndAllo").ToString)
                    txtSalAllow.Text = Val(txtSalAllow.Text) + Val(dtSlaAddition.Rows(i)("AllowanceExempt").ToString)
                    txtSal16iaDed.Text = Val(txtSal16iaDed.Text) + Val(dtSlaAddition.Rows(i)("StandardDed").ToString.ToString)
                    If Val(txtSal16iaDed.Text) > 50000 Then
                        txtSal16iaDed.Text = 50000
                    End If
                    txtSal16iiDed.Text = Val(txtSal16iiDed.Text) + Val(dtSlaAddition.Rows(i)("EntAllowances").ToString.ToString)
                    txtSal16iiiDed.Text = Val(txtSal16iiiDed.Text) + Val(dtSlaAddition.Rows(i)("ProfTax").ToString)
                    txtSalPer.Text = Val(txtSalPer.Text) + Val(dtSlaAddition.Rows(i)("Perquisite").ToString)
                    dblAllowExempt += Val(dtSlaAddition.Rows(i)("AllowanceExempt").ToString)
                Next
                ' The summed exemption is written to row 0 as a single "Any Other" entry, and
                ' RowCount is raised by one whatever its current value.
                If dblAllowExempt > 0 Then
                    sprSalAllowance_Sheet1.RowCount += 1
                    sprSalAllowance_Sheet1.Cells(0, 0).Text = "Any Other"
                    sprSalAllowance_Sheet1.Cells(0, 1).Text = "Exempt u/s 10"
                    sprSalAllowance_Sheet1.Cells(0, 2).Text = dblAllowExempt
                End If
            End If
        End If
        'HOUSEPROPERY

        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        dtSlaAddition = New DataTable
        dtSlaAddition = Connect.GetTable(strsql)
        Dim strYperOwnerShip As String, dblLatablevalue As Double
        Dim strPercentageProperty As String
        If dtSlaAddition.Rows.Count > 0 Then
            For j As Integer = 0 To dtSlaAddition.Rows.Count - 1
                dblLatablevalue = 0
                strYperOwnerShip = dtSlaAddition.Rows(j)("YourPercentage").ToString
                strYperOwnerShip = strYperOwnerShip.Replace("%", "").Trim
                ' A let-out share selects list index 0 and otherwise a self-occupied share selects
                ' index 1, so with several properties the last one decides the type;
                ' strPercentageProperty is set only on let-out rows and is not reset between
                ' iterations.
                If Val(dtSlaAddition.Rows(j)("PercentLetOut").ToString) > 0 Then
                    cboHPType.SelectedIndex = 0
                    strPercentageProperty = Val(dtSlaAddition.Rows(j)("PercentLetOut").ToString)
                ElseIf Val(dtSlaAddition.Rows(j)("PercentSO").ToString) > 0 Then
                    cboHPType.SelectedIndex = 1
                End If
                ' Rent is a running total across properties, while the lettable value compared
                ' below is only the current property's.
                txtHPRent.Text = Val(txtHPRent.Text) + Val(dtSlaAddition.Rows(j)("RentReceived").ToString)
                dblLatablevalue = Val(dtSlaAddition.Rows(j)("AnnualLatableValue").ToString)
                ' When this property's lettable value exceeds the rent total so far, it is scaled
                ' by the let-out percentage (or 1 when that is zero) and replaces the total if
                ' still larger; e.g. rent total 100000, value 150000 and percentage 0 gives
                ' 150000.
                If dblLatablevalue > Val(txtHPRent.Text) Then
                    dblLatablevalue *= IIf(Val(strPercentageProperty) = 0, 1, Val(strPercentageProperty))
                    If Val(txtHPRent.Text) < dblLatablevalue Then
                        txtHPRent.Text = dblLatablevalue
                    End If
                End If
                ' Municipal tax is scaled by the same factor and rounded before it is added;
                ' Math.Round on a Double rounds halves to the nearest even number.
                txtHPMuncipal.Text = Val(txtHPMuncipal.Text) + Math.Round((Val(dtSlaAddition.Rows(j)("MunicipalTax").ToString()) * IIf(Val(strPercentageProperty) = 0, 1, Val(strPercentageProperty))))
                txtHpInterest.Text = Val(txtHpInterest.Text) + Val(dtSlaAddition.Rows(j)("TotalDeduction").ToString())
            Next
        Else
            ' With no house-property rows, the type selection is blanked.
            cboHPType.Text = ""
        End If
        dtSlaAddition.Dispose()
        strsql = " select sum(UnrealisedRent) from HPOtherDetail WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        ' Val turns a blank result, such as the text of a null sum when no rows match, into 0.
        txtHPUnrealiseRent.Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)

        'Other Source
        strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Dim dtOther As DataTable = Connect.GetTable(strsql)
        Dim Indexrowsprsal As Int16 = 0
        Dim ExemptRow As Int16 = 0
        Dim strtemp As String
        Dim Dblsal As Double, Dblhp As Double, DblOS As Double
        For i = 0 To dtOther.Rows.Count - 1
            ' Both grids are grown before each row, whichever of them that row ends up filling.
            If ExemptRow >= sprExemptIncome_Sheet1.RowCount - 1 Then
                sprExemptIncome_Sheet1.RowCount = sprExemptIncome_Sheet1.RowCount + 1
            End If
            If Indexrowsprsal >= sprOS_Sheet1.RowCount - 1 Then
                sprOS_Sheet1.RowCount = sprOS_Sheet1.RowCount + 1
            End If
            ' A source found in DicExemptItemList goes to the exempt grid: a mapping of "Int" or a
            ' blank mapping lists it under "Any Other" with its name, and any other mapping
            ' becomes the column-0 code; the amount used is the gross OthIncome.
            If DicExemptItemList.ContainsKey(dtOther.Rows(i)("strOthIncomeSource").ToString) Then
                If DicExemptItemList(dtOther.Rows(i)("strOthIncomeSource").ToString).ToString = "Int" Then
                    sprExemptIncome_Sheet1.Cells(ExemptRow, 0).Text = "Any Other"
                    sprExemptIncome_Sheet1.Cells(ExemptRow, 1).Text = dtOther.Rows(i)("strOthIncomeSource").ToString

                ElseIf Not DicExemptItemList(dtOther.Rows(i)("strOthIncomeSource").ToString).ToString = "" Then
                    sprExemptIncome_Sheet1.Cells(ExemptRow, 0).Value = DicExemptItemList(dtOther.Rows(i)("strOthIncomeSource").ToString).ToString
                Else
                    sprExemptIncome_Sheet1.Cells(ExemptRow, 0).Text = "Any Other"
                    sprExemptIncome_Sheet1.Cells(ExemptRow, 1).Text = dtOther.Rows(i)("strOthIncomeSource").ToString
                End If
                sprExemptIncome_Sheet1.Cells(ExemptRow, 2).Text = Val(dtOther.Rows(i)("OthIncome").ToString)
                ExemptRow += 1
            Else
                ' InStr returns a position, and any non-zero position counts as True, so a source
                ' whose extra info mentions EXEMPT is also listed as exempt.
                If InStr(UCase(dtOther.Rows(i)("OthIncOthInfo").ToString), "EXEMPT", CompareMethod.Text) Then
                    sprExemptIncome_Sheet1.Cells(ExemptRow, 0).Text = "Any Other"
                    sprExemptIncome_Sheet1.Cells(ExemptRow, 1).Text = dtOther.Rows(i)("strOthIncomeSource").ToString
                    sprExemptIncome_Sheet1.Cells(ExemptRow, 2).Text = Val(dtOther.Rows(i)("OthIncome").ToString)
                    ExemptRow += 1
                Else
                    ' Taxable items are matched by their upper-cased name and pooled into three
                    ' totals: savings interest in Dblsal, deposit and cooperative interest in
                    ' Dblhp, and refund interest in DblOS.
                    strtemp = UCase(dtOther.Rows(i)("strOthIncomeSource").ToString)
                    Select Case strtemp
                        Case "BANK SAVING A/C INTEREST"
                            Dblsal += Val(dtOther.Rows(i)("OthIncTaxable").ToString)
                        Case "BANK FDR INTEREST", "INTEREST ON FIXED(TERM) DEPOSITES", "INTEREST FROM COOPERATIVE SOCIETY"
                            Dblhp += Val(dtOther.Rows(i)("OthIncTaxable").ToString)
                        Case "POST OFFICE INTEREST"
                            ' Post office interest joins the savings total only when its extra
                            ' info is exactly "False"; otherwise it joins the deposit total.
                            If dtOther.Rows(i)("OthIncOthInfo").ToString = "False" Then
                                Dblsal += Val(dtOther.Rows(i)("OthIncTaxable").ToString)
                            Else
                                Dblhp += Val(dtOther.Rows(i)("OthIncTaxable").ToString)
                            End If

                        Case "INTEREST ON IT REFUND"
                            DblOS += Val(dtOther.Rows(i)("OthIncTaxable").ToString)
                        Case "FAMILY PENSION"
                            sprOS_Sheet1.Cells(Indexrowsprsal, 0).Value = "FAP"
                            sprOS_Sheet1.Cells(Indexrowsprsal, 2).Text = Val(dtOther.Rows(i)("OthIncome").ToString)

                            ' This box takes gross minus taxable and is overwritten rather than
                            ' summed, so with several family-pension rows only the last difference
                            ' remains.
                            txtDed57iia.Text = Val(dtOther.Rows(i)("OthIncome").ToString) - Val(dtOther.Rows(i)("OthIncTaxable").ToString)
                            Indexrowsprsal += 1
                        Case Else

                            sprOS_Sheet1.Cells(Indexrowsprsal, 0).Value = "OTH"
                            ' Unlike the upper-cased Select, this comparison is case-sensitive;
                            ' only an exact match has the extra info appended to the description.
                            If dtOther.Rows(i)("strOthIncomeSource").ToString = "Interest Received from" Then
                                sprOS_Sheet1.Cells(Indexrowsprsal, 1).Text = dtOther.Rows(i)("strOthIncomeSource").ToString + " " + dtOther.Rows(i)("OthIncOthInfo").ToString
                            Else
                                sprOS_Sheet1.Cells(Indexrowsprsal, 1).Text = dtOther.Rows(i)("strOthIncomeSource").ToString
                            End If
                            sprOS_Sheet1.Cells(Indexrowsprsal, 2).Value = Val(dtOther.Rows(i)("OthIncTaxable").ToString)
                            Indexrowsprsal = Indexrowsprsal + 1
                    End Select
                End If
            End If
        Next
        ' Each pooled total becomes one row coded SAV, IFD or TAX, written only when non-zero;
        ' e.g. savings rows of 1200 and 800 give a single SAV row of 2000.
        If Not Dblsal = 0 Then
            If Indexrowsprsal >= sprOS_Sheet1.RowCount - 1 Then
                sprOS_Sheet1.RowCount = sprOS_Sheet1.RowCount + 1
            End If
            sprOS_Sheet1.Cells(Indexrowsprsal, 0).Value = "SAV"
            sprOS_Sheet1.Cells(Indexrowsprsal, 2).Value = Dblsal
            Indexrowsprsal += 1
        End If
        If Not Dblhp = 0 Then
            If Indexrowsprsal >= sprOS_Sheet1.RowCount - 1 Then
                sprOS_Sheet1.RowCount = sprOS_Sheet1.RowCount + 1
            End If
            sprOS_Sheet1.Cells(Indexrowsprsal, 0).Value = "IFD"
            sprOS_Sheet1.Cells(Indexrowsprsal, 2).Value = Dblhp
            Indexrowsprsal += 1
        End If
        If Not DblOS = 0 Then
            If Indexrowsprsal >= sprOS_Sheet1.RowCount - 1 Then
                sprOS_Sheet1.RowCount = sprOS_Sheet1.RowCount + 1
            End If
            sprOS_Sheet1.Cells(Indexrowsprsal, 0).Value = "TAX"
            sprOS_Sheet1.Cells(Indexrowsprsal, 2).Value = DblOS
            Indexrowsprsal += 1
        End If
        ' Agricultural income is the last exempt row, so ExemptRow is not advanced after it.
        If Not Val(dtTaxDetails.Rows(0)("AgriIncome").ToString) = 0 Then
            If ExemptRow >= sprExemptIncome_Sheet1.RowCount - 1 Then
                sprExemptIncome_Sheet1.RowCount = sprExemptIncome_Sheet1.RowCount + 1
            End If
            sprExemptIncome_Sheet1.Cells(ExemptRow, 0).Value = "AGRI"
            sprExemptIncome_Sheet1.Cells(ExemptRow, 1).Text = ""
            sprExemptIncome_Sheet1.Cells(ExemptRow, 2).Text = Val(dtTaxDetails.Rows(0)("AgriIncome").ToString)
        End If

        ' Called directly with Nothing for sender and event args, so both handlers must work
        ' without them.
        sprOS_Change(Nothing, Nothing)
        sprExemptIncome_Change(Nothing, Nothing)
    End Sub
End Class
