''' <summary>
''' Carries an assessee's return data forward from the previous assessment year (strPrevAY) to the
''' current one (strAY), one schedule at a time, and also seeds firm-income and residential-status
''' records. CopyData runs the private copy routines in turn and runs the trust schedules only for
''' two trust statuses. Each routine reads the prior-year rows for intAssesseeNo and fetches the
''' current-year table to get its columns. It then adds one new row per source row, with AssesseeNo
''' and AY restamped, and passes the current-year query and table to UpdateDataSet. Descriptive
''' fields are copied, while a few amount columns are reset to zero. All routines share the global
''' StrSql, several tick the matching income-head box on frmIncomeHead, and
''' LoadInComeFromFirmDetails and CopuResDetails are called on their own.
''' </summary>
Public Class clsCopySqlData
    ''' <summary>
    ''' Runs the copy routines in a fixed order. None of them reads what an earlier one wrote, but
    ''' each reassigns the shared StrSql and some tick boxes on frmIncomeHead. Copied rows are
    ''' appended next to whatever the current year already holds; only the NSC routine clears its
    ''' target table first.
    ''' </summary>
    Public Sub CopyData()
        Call CopySqlSalaryData()
        Call CopySqlHPData()
        Call CopySqlBSData()
        Call CopySqlOSData()
        Call CopySqlAINSCData()
        Call CopySQLDeductionData()
        ' The status must match one of these two strings exactly, so any other status, including a
        ' differently spaced or cased spelling, skips the trust and fund-utilisation schedules.
        ' Both comparisons are evaluated because Or does not short-circuit.
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            Call CopySqlUtilizationofFundsData()
        End If
    End Sub
    ''' <summary>
    ''' Copies salary data by one of two routes. If the prior year has SalaryForm16 rows, it copies
    ''' those employers plus their SalAllow10 and Sal_17desc descriptions. Otherwise it falls back
    ''' to the SalMain employer list and its SalBasicAllowances lines. Only identifying and
    ''' descriptive columns are carried; every column not assigned keeps whatever default NewRow
    ''' gives it.
    ''' </summary>
    Private Sub CopySqlSalaryData()
        Dim dtSalFrom16 As New DataTable
        ' Every query in this class selects by the global intAssesseeNo and a year string:
        ' strPrevAY picks last year's rows and strAY picks this year's.
        StrSql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString & "'"
        Dim dtFrom16P As DataTable = GetTable(StrSql)
        ' Whether any prior-year Form 16 row exists decides the route for the whole salary copy.
        ' SalMain is consulted only when this result is empty.
        If dtFrom16P.Rows.Count > 0 Then
            ' The current-year table is fetched so that NewRow produces rows with its columns. Any
            ' rows it already holds stay, and the copies are appended after them. StrSql keeps
            ' this current-year text because UpdateDataSet below receives it.
            StrSql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            dtSalFrom16 = GetTable(StrSql)
            Dim dr, dr1 As DataRow
            '---For updating in table SalaryForm16
            Dim intLoop As Int16
            ' One new row is made per prior-year employer. The Int16 counter limits the loop to
            ' 32,767 source rows.
            For intLoop = 0 To dtFrom16P.Rows.Count - 1
                dr = dtSalFrom16.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("EmployerName") = dtFrom16P.Rows(intLoop).Item("EmployerName").ToString
                dr("EmployerId") = dtFrom16P.Rows(intLoop).Item("EmployerId").ToString
                dr("EmplomentType") = dtFrom16P.Rows(intLoop).Item("EmplomentType").ToString
                dtSalFrom16.Rows.Add(dr)
            Next
            ' The employers are saved before the allowance tables are read, which frees StrSql to
            ' be reused for the next pair of queries.
            Call UpdateDataSet(StrSql, dtSalFrom16)
            '---For updating in table SalAllow10
            StrSql = "Select * from SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
            ' Allowance descriptions are copied whether or not the employer copy added anything.
            ' The tables are tied only by the EmployerId value, which is copied unchanged.
            Dim dtSal10P As DataTable = GetTable(StrSql)
            StrSql = "Select * from SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Dim dtSalAllowance As DataTable = GetTable(StrSql)
            For intLoop = 0 To dtSal10P.Rows.Count - 1
                dr1 = dtSalAllowance.NewRow
                dr1("AssesseeNo") = intAssesseeNo.ToString
                dr1("AY") = strAY.ToString
                dr1("EmployerId") = dtSal10P.Rows(intLoop)("EmployerId").ToString
                dr1("AllowDesc") = dtSal10P.Rows(intLoop)("AllowDesc").ToString
                dtSalAllowance.Rows.Add(dr1)
            Next
            UpdateDataSet(StrSql, dtSalAllowance)
            '--Updating for 17 desc
            StrSql = "Select * from Sal_17desc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
            Dim dt17Desc As New DataTable
            dt17Desc = GetTable(StrSql)
            ' The current-year query is assigned last, so the UpdateDataSet call after the loop
            ' saves into Sal_17desc rather than SalAllow10.
            StrSql = "Select * from Sal_17desc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtSalAllowance = New DataTable
            dtSalAllowance = GetTable(StrSql)
            For intLoop = 0 To dt17Desc.Rows.Count - 1
                dr1 = dtSalAllowance.NewRow
                dr1("AssesseeNo") = intAssesseeNo.ToString
                dr1("AY") = strAY
                dr1("SalType") = dt17Desc.Rows(intLoop)("SalType").ToString
                dr1("EmployerId") = dt17Desc.Rows(intLoop)("EmployerId").ToString
                dr1("AllowDesc") = dt17Desc.Rows(intLoop)("AllowDesc").ToString
                dtSalAllowance.Rows.Add(dr1)
            Next
            UpdateDataSet(StrSql, dtSalAllowance)
        Else
            ' The empty Form 16 result is cleared and then replaced by the SalMain query. After
            ' this branch, dtFrom16P therefore refers to the prior-year SalMain rows, and the
            ' check at the end of the method relies on that.
            dtFrom16P.Clear()
            Dim dtSalMain As New DataTable

            Dim dr As DataRow
            StrSql = "select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
            dtFrom16P = GetTable(StrSql)
            ' With neither Form 16 nor SalMain rows for the prior year, nothing is copied and the
            ' salary box is left as it was.
            If dtFrom16P.Rows.Count > 0 Then
                StrSql = "select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
                dtSalMain = GetTable(StrSql)
                Dim intLoop As Int16
                For intLoop = 0 To dtFrom16P.Rows.Count - 1
                    dr = dtSalMain.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("EmployerId") = dtFrom16P.Rows(intLoop).Item("EmployerId").ToString
                    dr("EmployerName") = dtFrom16P.Rows(intLoop).Item("EmployerName").ToString
                    dtSalMain.Rows.Add(dr)
                Next
                ' The SalMain employers are saved before their allowance lines, the same order the
                ' Form 16 route uses.
                Call UpdateDataSet(StrSql, dtSalMain)
                'Insert employer allowances
                Dim dtAllowances As New DataTable
                ' dtSalMain is reused for SalBasicAllowances after the employer list has been
                ' saved. The allowance lines keep the same EmployerId values as the employers just
                ' copied, together with their SalDetails, Months and Remark text.
                dtSalMain = New DataTable
                StrSql = "Select * from SalBasicAllowances where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
                dtAllowances = GetTable(StrSql)
                StrSql = "Select * from SalBasicAllowances where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                dtSalMain = GetTable(StrSql)
                For intLoop = 0 To dtAllowances.Rows.Count - 1
                    dr = dtSalMain.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("EmployerId") = dtAllowances.Rows(intLoop).Item("EmployerId").ToString
                    dr("SalDetails") = dtAllowances.Rows(intLoop).Item("SalDetails").ToString
                    dr("Months") = dtAllowances.Rows(intLoop).Item("Months").ToString
                    dr("Remark") = dtAllowances.Rows(intLoop).Item("Remark").ToString
                    dtSalMain.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtSalMain)
            End If
        End If
        ' dtFrom16P now holds whichever prior-year source was used: Form 16 rows on the first
        ' route, SalMain rows on the second. The salary head is ticked when that source had any
        ' rows. For example, two SalMain employers and no Form 16 data still tick it.
        If dtFrom16P.Rows.Count > 0 Then
            frmIncomeHead.chkSalary.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Copies house-property data: the property list, a property count, co-owners and tenants.
    ''' Everything after the property list runs only if the prior year had at least one property.
    ''' </summary>
    Private Sub CopySqlHPData()
        Dim dtHP As New DataTable
        Dim dtHP1 As New DataTable
        ' Ordering by SrNo adds the new property rows in last year's sequence.
        StrSql = "select * from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' order by SrNo"
        dtHP = GetTable(StrSql)
        ' The current-year query is read before the emptiness check, so its schema is ready
        ' whenever properties exist to be copied.
        StrSql = "select * from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtHP1 = GetTable(StrSql)
        If dtHP.Rows.Count > 0 Then
            Dim dr As DataRow
            Dim intRowCount As Integer
            ' intRowCount is declared outside the loop, so it survives it. When a VB For loop
            ' finishes, the counter is one past the last index, which equals the number of
            ' properties.
            For intRowCount = 0 To dtHP.Rows.Count - 1
                dr = dtHP1.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("PropertyType") = dtHP.Rows(intRowCount)("PropertyType").ToString
                dr("Address") = dtHP.Rows(intRowCount)("Address").ToString
                dr("City") = dtHP.Rows(intRowCount)("City").ToString
                dr("PIN") = dtHP.Rows(intRowCount)("PIN").ToString
                dr("State") = dtHP.Rows(intRowCount)("State").ToString
                dr("IsPropertyCoOwned") = dtHP.Rows(intRowCount)("IsPropertyCoOwned").ToString
                dr("YourPercentage") = dtHP.Rows(intRowCount)("YourPercentage").ToString
                dr("PercentLetOut") = dtHP.Rows(intRowCount)("PercentLetOut").ToString
                dr("PercentSO") = dtHP.Rows(intRowCount)("PercentSO").ToString
                dr("PercentBuss") = dtHP.Rows(intRowCount)("PercentBuss").ToString
                dtHP1.Rows.Add(dr)
            Next
            ' StrSql is now the current-year HPStandard query, because the prior-year query was
            ' read first. Swapping those two reads would hand UpdateDataSet the prior-year query
            ' instead.
            Call UpdateDataSet(StrSql, dtHP1)
            ' The house-property head is ticked as soon as the property list is saved, before any
            ' detail table is copied.
            frmIncomeHead.chkHP.Checked = True
            '---Inserting in HPOtherDetail
            dtHP = New DataTable
            StrSql = "select * from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtHP = GetTable(StrSql)
            ' Exactly one HPOtherDetail row is added for the current year. It holds only the
            ' property count; its other columns keep their defaults.
            dr = dtHP.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            ' After the loop above, intRowCount equals dtHP's row count. For example, three
            ' prior-year properties run the loop for 0, 1 and 2, then exit with intRowCount = 3,
            ' so NoProperty is stored as "3".
            dr("NoProperty") = intRowCount.ToString
            dtHP.Rows.Add(dr)
            Call UpdateDataSet(StrSql, dtHP)
            '----Inserting in HPCownerDetails
            dtHP = New DataTable
            dtHP1 = New DataTable
            ' Co-owners are read for the prior year independently of the count row. Each copied
            ' row keeps its HPNo and share percentage as text.
            StrSql = "select * from HPCownerDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY & "'"
            dtHP = GetTable(StrSql)

            If dtHP.Rows.Count > 0 Then
                StrSql = "select * from HPCownerDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                dtHP1 = GetTable(StrSql)
                For intRowCount = 0 To dtHP.Rows.Count - 1
                    dr = dtHP1.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("HPNo") = dtHP.Rows(intRowCount)("HPNo").ToString
                    dr("NameOfCowner") = dtHP.Rows(intRowCount)("NameOfCowner").ToString
                    dr("PANOfCowner") = dtHP.Rows(intRowCount)("PANOfCowner").ToString
                    dr("SharePercent") = dtHP.Rows(intRowCount)("SharePercent").ToString
                    dtHP1.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtHP1)
            End If
            '-----Inserting in HPTenantDetails
            dtHP = New DataTable
            dtHP1 = New DataTable
            ' Tenants follow the same pattern as co-owners and are skipped when the prior year has
            ' none. intRowCount is reused as the loop counter here because NoProperty has already
            ' been written.
            StrSql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY & "'"
            dtHP = GetTable(StrSql)
            If dtHP.Rows.Count > 0 Then
                StrSql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                dtHP1 = GetTable(StrSql)
                For intRowCount = 0 To dtHP.Rows.Count - 1
                    dr = dtHP1.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("HPNo") = dtHP.Rows(intRowCount)("HPNo").ToString
                    dr("NameOfTenant") = dtHP.Rows(intRowCount)("NameOfTenant").ToString
                    dr("PANOfTenant") = dtHP.Rows(intRowCount)("PANOfTenant").ToString
                    dtHP1.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtHP1)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Copies business and profession data. The business list and its detail tables are copied only
    ''' when the prior year had at least one business. Those detail tables are book-profit
    ''' adjustments, add/less items, section adjustments, goods carriages, firm income, commission
    ''' sources and partners. The company, owner, holding, subsidiary, reorganisation, key-person,
    ''' shareholder, GST, agricultural and yes/no tables after that block are each checked on their
    ''' own.
    ''' </summary>
    Private Sub CopySqlBSData()
        Dim dtBusiP As New DataTable
        Dim dtBusiN As New DataTable
        StrSql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strPrevAY & "'"
        dtBusiP = GetTable(StrSql)
        Dim dr As DataRow
        ' With no prior-year business, none of the business detail tables are copied and this
        ' routine does not tick the business head.
        If dtBusiP.Rows.Count > 0 Then
            StrSql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            dtBusiN = GetTable(StrSql)
            Dim intLoop As Int16
            For intLoop = 0 To dtBusiP.Rows.Count - 1
                dr = dtBusiN.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                ' SrNo keeps its prior-year value instead of being renumbered. The detail tables
                ' below also keep their BussSrNo values unchanged, so the numbers stay in step
                ' between them.
                dr("SrNo") = dtBusiP.Rows(intLoop)("SrNo").ToString
                dr("BusinessName") = dtBusiP.Rows(intLoop)("BusinessName").ToString
                dr("BusOrProfNature") = dtBusiP.Rows(intLoop)("BusOrProfNature").ToString
                dr("BookOfAccount") = dtBusiP.Rows(intLoop)("BookOfAccount").ToString
                dr("AuditSection") = dtBusiP.Rows(intLoop)("AuditSection").ToString
                dr("BusinessNature") = dtBusiP.Rows(intLoop)("BusinessNature").ToString
                dr("BusinessCode") = dtBusiP.Rows(intLoop)("BusinessCode").ToString
                dr("Business") = dtBusiP.Rows(intLoop)("Business").ToString()
                dr("BusSubSector") = dtBusiP.Rows(intLoop)("BusSubSector").ToString()
                dr("Opting115BA") = dtBusiP.Rows(intLoop)("Opting115BA").ToString()
                dtBusiN.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtBusiN)
            ' The business head is ticked once the business list is saved, whether or not any of
            ' the detail tables below have rows.
            frmIncomeHead.chkBP.Checked = True
            '-------
            dtBusiP = New DataTable
            dtBusiN = New DataTable
            ' Each detail block builds fresh tables and reassigns StrSql, ending on the
            ' current-year query so that UpdateDataSet saves into that block's table.
            StrSql = "SELECT * FROM BookProfitAdjustment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strPrevAY & "'"
            dtBusiP = GetTable(StrSql)
            If dtBusiP.Rows.Count > 0 Then
                StrSql = "SELECT * FROM BookProfitAdjustment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                dtBusiN = GetTable(StrSql)
                For intLoop = 0 To dtBusiP.Rows.Count - 1
                    dr = dtBusiN.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("PositiveAdjustment") = dtBusiP.Rows(intLoop)("PositiveAdjustment").ToString
                    dr("NegativeAdjustment") = dtBusiP.Rows(intLoop)("NegativeAdjustment").ToString
                    dtBusiN.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtBusiN)
            End If
            '----
            dtBusiP = New DataTable
            dtBusiN = New DataTable
            StrSql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strPrevAY & "'"
            dtBusiP = GetTable(StrSql)
            If dtBusiP.Rows.Count > 0 Then
                StrSql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                dtBusiN = GetTable(StrSql)
                For intLoop = 0 To dtBusiP.Rows.Count - 1
                    dr = dtBusiN.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("BussSrNo") = dtBusiP.Rows(intLoop)("BussSrNo").ToString
                    dr("AddLessDesc") = dtBusiP.Rows(intLoop)("AddLessDesc").ToString
                    dr("AddLessType") = dtBusiP.Rows(intLoop)("AddLessType").ToString
                    ' The add/less description and type carry forward, but the amount is set to 0,
                    ' so last year's figure does not enter the new year's row.
                    dr("AddLessAmt") = 0
                    dtBusiN.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtBusiN)
            End If
            '----
            dtBusiP = New DataTable
            dtBusiN = New DataTable
            StrSql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strPrevAY & "'"
            dtBusiP = GetTable(StrSql)
            If dtBusiP.Rows.Count > 0 Then
                StrSql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                dtBusiN = GetTable(StrSql)
                For intLoop = 0 To dtBusiP.Rows.Count - 1
                    dr = dtBusiN.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("BussSrNo") = dtBusiP.Rows(intLoop)("BussSrNo").ToString
                    dr("SrNo") = dtBusiP.Rows(intLoop)("SrNo").ToString
                    dr("SectionName") = dtBusiP.Rows(intLoop)("SectionName").ToString
                    dr("Description") = dtBusiP.Rows(intLoop)("Description").ToString
                    ' As with add/less items, only the section, serial numbers and description
                    ' carry over; Amount starts at 0.
                    dr("Amount") = 0
                    dtBusiN.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtBusiN)
            End If
            '----
            dtBusiP = New DataTable
            dtBusiN = New DataTable
            StrSql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strPrevAY & "'"
            dtBusiP = GetTable(StrSql)
            If dtBusiP.Rows.Count > 0 Then
                StrSql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                dtBusiN = GetTable(StrSql)
                For intLoop = 0 To dtBusiP.Rows.Count - 1
                    dr = dtBusiN.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("BussSrNo") = dtBusiP.Rows(intLoop)("BussSrNo").ToString
                    dr("CarriageType") = dtBusiP.Rows(intLoop)("CarriageType").ToString
                    ' Val turns the stored text into a number, so numeric columns get a value even
                    ' when the source is blank. For example, "" gives 0 and "12" gives 12. The
                    ' same applies to Months and NoofTon.
                    dr("NoCarriage") = Val(dtBusiP.Rows(intLoop)("NoCarriage").ToString)
                    dr("Months") = Val(dtBusiP.Rows(intLoop)("Months").ToString)
                    dr("OwnedType") = dtBusiP.Rows(intLoop)("OwnedType").ToString
                    dr("Desc44AE") = dtBusiP.Rows(intLoop)("Desc44AE").ToString
                    dr("NoofTon") = Val(dtBusiP.Rows(intLoop)("NoofTon").ToString)
                    dtBusiN.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtBusiN)
            End If
            '------
            dtBusiP = New DataTable
            dtBusiN = New DataTable
            StrSql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strPrevAY & "'"
            dtBusiP = GetTable(StrSql)
            If dtBusiP.Rows.Count > 0 Then
                StrSql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                dtBusiN = GetTable(StrSql)
                For intLoop = 0 To dtBusiP.Rows.Count - 1
                    dr = dtBusiN.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("BussSrNo") = dtBusiP.Rows(intLoop)("BussSrNo").ToString
                    dr("FirmName") = dtBusiP.Rows(intLoop)("FirmName").ToString
                    dr("FirmPAN") = dtBusiP.Rows(intLoop)("FirmPAN").ToString
                    dr("FirmAudited") = dtBusiP.Rows(intLoop)("FirmAudited").ToString
                    dtBusiN.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtBusiN)
            End If
            '------
            dtBusiP = New DataTable
            dtBusiN = New DataTable
            StrSql = "SELECT * FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strPrevAY & "'"
            dtBusiP = GetTable(StrSql)
            If dtBusiP.Rows.Count > 0 Then
                StrSql = "SELECT * FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                dtBusiN = GetTable(StrSql)
                For intLoop = 0 To dtBusiP.Rows.Count - 1
                    dr = dtBusiN.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("BussSrNo") = dtBusiP.Rows(intLoop)("BussSrNo").ToString
                    dr("CommissionFrom") = dtBusiP.Rows(intLoop)("CommissionFrom").ToString
                    dtBusiN.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtBusiN)
            End If

            dtBusiP = New DataTable
            dtBusiN = New DataTable
            ' DISTINCT drops prior-year partner rows that are identical in every column, so exact
            ' duplicates are copied only once.
            StrSql = "SELECT distinct * FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strPrevAY & "'"
            dtBusiP = GetTable(StrSql)
            If dtBusiP.Rows.Count > 0 Then
                StrSql = "SELECT * FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                dtBusiN = GetTable(StrSql)
                For intLoop = 0 To dtBusiP.Rows.Count - 1
                    dr = dtBusiN.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("PartnerName") = dtBusiP.Rows(intLoop)("PartnerName").ToString
                    dr("ProfitRatio") = dtBusiP.Rows(intLoop)("ProfitRatio").ToString
                    dr("SalRatio") = dtBusiP.Rows(intLoop)("SalRatio").ToString
                    dr("PartnerPAN") = dtBusiP.Rows(intLoop)("PartnerPAN").ToString
                    dr("PartnerAddress") = dtBusiP.Rows(intLoop)("PartnerAddress").ToString
                    dr("PartnerCity") = dtBusiP.Rows(intLoop)("PartnerCity").ToString
                    dr("PartnerState") = dtBusiP.Rows(intLoop)("PartnerState").ToString
                    dr("PartnerPIN") = dtBusiP.Rows(intLoop)("PartnerPIN").ToString
                    dr("PartnerPANstatus") = dtBusiP.Rows(intLoop)("PartnerPANstatus").ToString
                    dr("LLPINo") = dtBusiP.Rows(intLoop)("LLPINo").ToString
                    dr("Admitted") = dtBusiP.Rows(intLoop)("Admitted").ToString
                    dr("DateofAdmission") = dtBusiP.Rows(intLoop)("DateofAdmission").ToString
                    dr("AadharNo") = dtBusiP.Rows(intLoop)("AadharNo").ToString
                    dr("CountryName") = dtBusiP.Rows(intLoop)("CountryName").ToString
                    dr("ZipCode") = dtBusiP.Rows(intLoop)("ZipCode").ToString
                    ' Every copied partner is attached to business number 1, whatever BussSrNo it
                    ' had before.
                    dr("BussSrNo") = 1
                    ' SrNo is the zero-based loop position, so three partners get SrNo 0, 1 and 2
                    ' in the order the query returned them.
                    dr("SrNo") = intLoop.ToString
                    dr("LLPINo") = dtBusiP.Rows(intLoop)("LLPINo").ToString
                    dr("Admitted") = dtBusiP.Rows(intLoop)("Admitted").ToString
                    dr("CapitalIntRate") = dtBusiP.Rows(intLoop)("CapitalIntRate").ToString
                    ' The partnership date is not carried forward; it is stored as an empty
                    ' string.
                    dr("PartenershipDate") = ""
                    ' A blank AutoCalcFlag defaults to 1, and any other stored text is copied
                    ' unchanged. For example, "" becomes 1 and "0" stays "0".
                    dr("AutoCalcFlag") = IIf(dtBusiP.Rows(intLoop)("AutoCalcFlag").ToString = "", 1, dtBusiP.Rows(intLoop)("AutoCalcFlag").ToString)
                    dtBusiN.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtBusiN)
            End If
        End If
        '--------
        dtBusiP = New DataTable
        ' The blocks from here on run even when the prior year had no business list. Each is
        ' guarded only by its own prior-year row count.
        dtBusiN = New DataTable
        '------
        StrSql = "Select * from CompanyNatureAndBusiness where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        dtBusiP = GetTable(StrSql)
        StrSql = "Select * from CompanyNatureAndBusiness where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtBusiN = GetTable(StrSql)
        ' Company nature is treated as a single record: only the first prior-year row is read, and
        ' at most one row is added.
        If dtBusiP.Rows.Count > 0 Then
            dr = dtBusiN.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("IsPublicSectorCpy") = dtBusiP.Rows(0)("IsPublicSectorCpy").ToString
            dr("IsCpyOwnedByRBI") = dtBusiP.Rows(0)("IsCpyOwnedByRBI").ToString
            dr("IsCpyNotLessThan40Per") = dtBusiP.Rows(0)("IsCpyNotLessThan40Per").ToString
            dr("IsPublicSectorCpy3") = dtBusiP.Rows(0)("IsPublicSectorCpy3").ToString
            dr("IsBankingCpy") = dtBusiP.Rows(0)("IsBankingCpy").ToString
            dr("IsRandDRegisteredCpy") = dtBusiP.Rows(0)("IsRandDRegisteredCpy").ToString
            dr("isNonBankingFinInst") = dtBusiP.Rows(0)("isNonBankingFinInst").ToString
            dr("CompanyUnlistedFlag") = dtBusiP.Rows(0)("CompanyUnlistedFlag").ToString
            dr("CompanySH1Flag") = dtBusiP.Rows(0)("CompanySH1Flag").ToString
            dr("CompanyAL1Flag") = dtBusiP.Rows(0)("CompanyAL1Flag").ToString
            dr("CompanyAL2Flag") = dtBusiP.Rows(0)("CompanyAL2Flag").ToString
            dr("ResidentSec90") = dtBusiP.Rows(0)("ResidentSec90").ToString
            dr("RegistratedLaw") = dtBusiP.Rows(0)("RegistratedLaw").ToString
            dr("FinancialStmtFlag") = dtBusiP.Rows(0)("FinancialStmtFlag").ToString
            dr("IsIfsc") = dtBusiP.Rows(0)("IsIfsc").ToString
            dr("Sec581AFlag") = dtBusiP.Rows(0)("Sec581AFlag").ToString
            dr("StartUpDPIITFlag") = dtBusiP.Rows(0)("StartUpDPIITFlag").ToString
            dr("RecgnNumAllottedByDPIIT") = dtBusiP.Rows(0)("RecgnNumAllottedByDPIIT").ToString
            dr("InterMinisterialCertFlag") = dtBusiP.Rows(0)("InterMinisterialCertFlag").ToString
            dr("InterMinisterialCert") = dtBusiP.Rows(0)("InterMinisterialCert").ToString
            dr("Form2AccordPara5DPIITFlag") = dtBusiP.Rows(0)("Form2AccordPara5DPIITFlag").ToString
            dr("DateOfFilingForm2") = dtBusiP.Rows(0)("DateOfFilingForm2").ToString
            dtBusiN.Rows.Add(dr)
            Call UpdateDataSet(StrSql, dtBusiN)
        End If
        '------
        StrSql = "select * from OwnerInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' order by OwnerType,RowNo "
        ' Owners are read in OwnerType then RowNo order, and that order drives the renumbering
        ' below.
        dtBusiP = New DataTable
        dtBusiP = GetTable(StrSql)
        StrSql = "select * from OwnerInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtBusiN = New DataTable
        dtBusiN = GetTable(StrSql)
        If dtBusiP.Rows.Count > 0 Then
            Dim inrloop As Int16
            For inrloop = 0 To dtBusiP.Rows.Count - 1
                dr = dtBusiN.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                ' RowNo is renumbered from 1 by position rather than copied. For example, prior
                ' RowNo values 2, 5 and 7 in the sorted result become 1, 2 and 3.
                dr("RowNo") = (inrloop + 1).ToString
                dr("OwnerType") = dtBusiP.Rows(inrloop)("OwnerType").ToString
                dr("OwnerName") = dtBusiP.Rows(inrloop)("OwnerName").ToString
                dr("OwnerPAN") = dtBusiP.Rows(inrloop)("OwnerPAN").ToString
                dr("OwnerAdd") = dtBusiP.Rows(inrloop)("OwnerAdd").ToString
                dr("OwnerCity") = dtBusiP.Rows(inrloop)("OwnerCity").ToString
                dr("OwnerState") = dtBusiP.Rows(inrloop)("OwnerState").ToString
                dr("OwnerPin") = dtBusiP.Rows(inrloop)("OwnerPin").ToString
                dr("OwnerShare") = dtBusiP.Rows(inrloop)("OwnerShare").ToString
                dr("OwnerCountry") = dtBusiP.Rows(inrloop)("OwnerCountry").ToString
                dr("OwnerZip") = dtBusiP.Rows(inrloop)("OwnerZip").ToString
                dr("OwnerTIN") = dtBusiP.Rows(inrloop)("OwnerTIN").ToString
                dr("OwnerConRes") = dtBusiP.Rows(inrloop)("OwnerConRes").ToString
                dtBusiN.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtBusiN)
        End If
        '-------

        dtBusiP = New DataTable
        ' Holding-company details copy the name, address, PAN, city, state, PIN and share held for
        ' every prior-year row.
        StrSql = "select * from HoldingStatus where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
        dtBusiP = GetTable(StrSql)
        dtBusiN = New DataTable
        StrSql = "select * from HoldingStatus where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtBusiN = GetTable(StrSql)
        If dtBusiP.Rows.Count > 0 Then
            Dim inrloop As Integer
            For inrloop = 0 To dtBusiP.Rows.Count - 1
                dr = dtBusiN.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("HoldingName") = dtBusiP.Rows(inrloop)("HoldingName").ToString
                dr("HoldingAdd") = dtBusiP.Rows(inrloop)("HoldingAdd").ToString
                dr("PAN") = dtBusiP.Rows(inrloop)("PAN").ToString
                dr("City") = dtBusiP.Rows(inrloop)("City").ToString
                dr("State") = dtBusiP.Rows(inrloop)("State").ToString
                dr("Pin") = dtBusiP.Rows(inrloop)("Pin").ToString
                dr("ShareHeld") = dtBusiP.Rows(inrloop)("ShareHeld").ToString
                dtBusiN.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtBusiN)
        End If
        '-------
        dtBusiP = New DataTable
        ' The subsidiary table uses the same column names as HoldingStatus, so each field maps
        ' across one to one.
        StrSql = "select * from SubsidiaryCompany where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
        dtBusiP = GetTable(StrSql)
        dtBusiN = New DataTable
        StrSql = "select * from SubsidiaryCompany where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtBusiN = GetTable(StrSql)
        If dtBusiP.Rows.Count > 0 Then
            Dim inrloop As Integer
            For inrloop = 0 To dtBusiP.Rows.Count - 1
                dr = dtBusiN.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("HoldingName") = dtBusiP.Rows(inrloop)("HoldingName").ToString
                dr("HoldingAdd") = dtBusiP.Rows(inrloop)("HoldingAdd").ToString
                dr("PAN") = dtBusiP.Rows(inrloop)("PAN").ToString
                dr("City") = dtBusiP.Rows(inrloop)("City").ToString
                dr("State") = dtBusiP.Rows(inrloop)("State").ToString
                dr("Pin") = dtBusiP.Rows(inrloop)("Pin").ToString
                dr("ShareHeld") = dtBusiP.Rows(inrloop)("ShareHeld").ToString
                dtBusiN.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtBusiN)
        End If
        '--------
        dtBusiP = New DataTable
        ' Business reorganisation rows also carry their date and company details, copied as text.
        StrSql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
        dtBusiP = GetTable(StrSql)
        dtBusiN = New DataTable
        StrSql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtBusiN = GetTable(StrSql)
        If dtBusiP.Rows.Count > 0 Then
            Dim inrloop As Integer
            For inrloop = 0 To dtBusiP.Rows.Count - 1
                dr = dtBusiN.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("HoldingName") = dtBusiP.Rows(inrloop)("HoldingName").ToString
                dr("PAN") = dtBusiP.Rows(inrloop)("PAN").ToString
                dr("HoldingAdd") = dtBusiP.Rows(inrloop)("HoldingAdd").ToString
                dr("City") = dtBusiP.Rows(inrloop)("City").ToString
                dr("State") = dtBusiP.Rows(inrloop)("State").ToString
                dr("Pin") = dtBusiP.Rows(inrloop)("Pin").ToString
                dr("DateOfBusinessOrg") = dtBusiP.Rows(inrloop)("DateOfBusinessOrg").ToString
                dr("CompanyDetails") = dtBusiP.Rows(inrloop)("CompanyDetails").ToString
                dtBusiN.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtBusiN)
        End If
        '------

        dtBusiP = New DataTable
        ' Key persons carry their designation and DIN along with PAN and address fields.
        StrSql = "select * from KeyPersonsDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
        dtBusiP = GetTable(StrSql)
        dtBusiN = New DataTable
        StrSql = "select * from KeyPersonsDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtBusiN = GetTable(StrSql)
        If dtBusiP.Rows.Count > 0 Then
            Dim inrloop As Integer
            For inrloop = 0 To dtBusiP.Rows.Count - 1
                dr = dtBusiN.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("KeyPersonName") = dtBusiP.Rows(inrloop)("KeyPersonName").ToString
                dr("PAN") = dtBusiP.Rows(inrloop)("PAN").ToString
                dr("Designation") = dtBusiP.Rows(inrloop)("Designation").ToString
                dr("DIN") = dtBusiP.Rows(inrloop)("DIN").ToString
                dr("Address") = dtBusiP.Rows(inrloop)("Address").ToString
                dr("City") = dtBusiP.Rows(inrloop)("City").ToString
                dr("State") = dtBusiP.Rows(inrloop)("State").ToString
                dr("Pincode") = dtBusiP.Rows(inrloop)("Pincode").ToString
                dtBusiN.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtBusiN)
        End If

        '----
        dtBusiP = New DataTable
        StrSql = "select * from ShareHolderDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
        dtBusiP = GetTable(StrSql)
        dtBusiN = New DataTable
        StrSql = "select * from ShareHolderDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtBusiN = GetTable(StrSql)
        If dtBusiP.Rows.Count > 0 Then
            Dim inrloop As Integer
            For inrloop = 0 To dtBusiP.Rows.Count - 1
                dr = dtBusiN.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("ShareHolderName") = dtBusiP.Rows(inrloop)("ShareHolderName").ToString
                dr("Address") = dtBusiP.Rows(inrloop)("Address").ToString
                dr("City") = dtBusiP.Rows(inrloop)("City").ToString
                dr("State") = dtBusiP.Rows(inrloop)("State").ToString
                dr("Pincode") = dtBusiP.Rows(inrloop)("Pincode").ToString
                dr("PercentageOfShare") = dtBusiP.Rows(inrloop)("PercentageOfShare").ToString
                dr("PAN") = dtBusiP.Rows(inrloop)("PAN").ToString
                dtBusiN.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtBusiN)
        End If
        '-----
        dtBusiP = New DataTable
        StrSql = "select * from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
        dtBusiP = GetTable(StrSql)
        dtBusiN = New DataTable
        StrSql = "select * from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtBusiN = GetTable(StrSql)
        If dtBusiP.Rows.Count > 0 Then
            Dim inrloop As Integer
            For inrloop = 0 To dtBusiP.Rows.Count - 1
                dr = dtBusiN.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("GSTINNo") = dtBusiP.Rows(inrloop)("GSTINNo").ToString
                ' GSTIN numbers and their RowNo carry over, and the GST amount is reset to 0 for
                ' the new year.
                dr("GSTAmt") = 0
                dr("RowNo") = dtBusiP.Rows(inrloop)("RowNo").ToString
                dtBusiN.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtBusiN)
        End If
        '-----
        dtBusiP = New DataTable
        ' Agricultural land rows keep the district, PIN, land measurement, ownership and
        ' irrigation flags, and their RowNo.
        StrSql = "select * from AgriIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
        dtBusiP = GetTable(StrSql)
        dtBusiN = New DataTable
        StrSql = "select * from AgriIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtBusiN = GetTable(StrSql)
        If dtBusiP.Rows.Count > 0 Then
            Dim inrloop As Integer
            For inrloop = 0 To dtBusiP.Rows.Count - 1
                dr = dtBusiN.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("NameOfDistrict") = dtBusiP.Rows(inrloop)("NameOfDistrict").ToString
                dr("PinCode") = dtBusiP.Rows(inrloop)("PinCode").ToString
                dr("MeasurementOfLand") = dtBusiP.Rows(inrloop)("MeasurementOfLand").ToString
                dr("AgriLandOwnedFlag") = dtBusiP.Rows(inrloop)("AgriLandOwnedFlag").ToString
                dr("AgriLandIrrigatedFlag") = dtBusiP.Rows(inrloop)("AgriLandIrrigatedFlag").ToString
                dr("RowNo") = dtBusiP.Rows(inrloop)("RowNo").ToString
                dtBusiN.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtBusiN)
        End If


        StrSql = "Select * from BussYesNoDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        dtBusiP = GetTable(StrSql)
        StrSql = "Select * from BussYesNoDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtBusiN = GetTable(StrSql)
        If dtBusiP.Rows.Count > 0 Then
            Dim inrloop As Integer
            For inrloop = 0 To dtBusiP.Rows.Count - 1
                dr = dtBusiN.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("DeemedSecApp") = dtBusiP.Rows(0)("DeemedSecApp").ToString
                dr("Exceed1Crore") = dtBusiP.Rows(0)("Exceed1Crore").ToString
                dr("AgregateReceive") = dtBusiP.Rows(0)("AgregateReceive").ToString
                dr("AgregateExp") = dtBusiP.Rows(0)("AgregateExp").ToString
                dr("PreAYYN") = dtBusiP.Rows(0)("PreAYYN").ToString
                dr("PreAY") = dtBusiP.Rows(0)("PreAY").ToString
                dr("Ackno") = dtBusiP.Rows(0)("Ackno").ToString
                dr("AckDate") = dtBusiP.Rows(0)("AckDate").ToString
                dtBusiN.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtBusiN)
        End If

    End Sub
    ''' <summary>
    ''' Copies other-sources income. It copies the income list and, only when that list exists, its
    ''' immovable-property and common-expense descriptions. Income of other persons
    ''' (OthPersonIncome) is copied on its own.
    ''' </summary>
    Private Sub CopySqlOSData()
        Dim dtOthIncSource As New DataTable
        Dim dtOthIncSource1 As New DataTable
        StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strPrevAY.ToString & "'"
        dtOthIncSource = GetTable(StrSql)
        Dim dr As DataRow
        If dtOthIncSource.Rows.Count > 0 Then
            StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
            dtOthIncSource1 = GetTable(StrSql)
            Dim loop1 As Int16
            For loop1 = 0 To dtOthIncSource.Rows.Count - 1
                dr = dtOthIncSource1.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                ' MinorNo goes through Val, so a blank value is stored as 0 rather than as text.
                dr("MinorNo") = Val(dtOthIncSource.Rows(loop1)("MinorNo").ToString)
                dr("strOthIncomeSource") = dtOthIncSource.Rows(loop1)("strOthIncomeSource").ToString
                dr("OthIncExpensesDesc") = dtOthIncSource.Rows(loop1)("OthIncExpensesDesc").ToString
                dr("OthIncOthInfo") = dtOthIncSource.Rows(loop1)("OthIncOthInfo").ToString
                dtOthIncSource1.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtOthIncSource1)
            ' The other-sources head is ticked here and again after OthPersonIncome, so either
            ' source alone is enough to tick it.
            frmIncomeHead.chkOS.Checked = True
            '-----------------------
            dtOthIncSource = New DataTable
            dtOthIncSource1 = New DataTable
            ' This block is nested under the OthIncome check, so immovable-property descriptions
            ' are not copied when the prior year has no other-sources rows.
            StrSql = "select * from OthIncomeImmovable where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strPrevAY.ToString & "'"
            dtOthIncSource = GetTable(StrSql)
            If dtOthIncSource.Rows.Count > 0 Then
                StrSql = "select * from OthIncomeImmovable where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                dtOthIncSource1 = GetTable(StrSql)
                For loop1 = 0 To dtOthIncSource.Rows.Count - 1
                    dr = dtOthIncSource1.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Description") = dtOthIncSource.Rows(loop1)("Description").ToString
                    dtOthIncSource1.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtOthIncSource1)
            End If

            '-------
            dtOthIncSource = New DataTable
            dtOthIncSource1 = New DataTable
            StrSql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strPrevAY.ToString & "'"
            dtOthIncSource = GetTable(StrSql)
            If dtOthIncSource.Rows.Count > 0 Then
                StrSql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                dtOthIncSource1 = GetTable(StrSql)
                For loop1 = 0 To dtOthIncSource.Rows.Count - 1
                    dr = dtOthIncSource1.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("ExpenseDescription") = dtOthIncSource.Rows(loop1)("ExpenseDescription").ToString
                    dtOthIncSource1.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtOthIncSource1)
            End If
            '----------
        End If
        ' This block sits outside the OthIncome check, so other persons' income is copied even
        ' when the assessee had no other-sources rows of their own.
        dtOthIncSource = New DataTable
        dtOthIncSource1 = New DataTable
        StrSql = "select * from OthPersonIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strPrevAY.ToString & "'"
        dtOthIncSource = GetTable(StrSql)
        If dtOthIncSource.Rows.Count > 0 Then
            StrSql = "select * from OthPersonIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
            dtOthIncSource1 = GetTable(StrSql)
            Dim loop1 As Int16
            For loop1 = 0 To dtOthIncSource.Rows.Count - 1
                dr = dtOthIncSource1.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("MinorName") = dtOthIncSource.Rows(loop1)("MinorName").ToString
                dr("Relation") = dtOthIncSource.Rows(loop1)("Relation").ToString
                dr("NatureOfIncome") = dtOthIncSource.Rows(loop1)("NatureOfIncome").ToString
                dr("MinorPAN") = dtOthIncSource.Rows(loop1)("MinorPAN").ToString
                dtOthIncSource1.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtOthIncSource1)
            frmIncomeHead.chkOS.Checked = True
        End If

    End Sub
    ''' <summary>
    ''' Copies National Savings Certificate entries. Unlike the other routines, it first deletes the
    ''' current year's AINSC rows, so running it again replaces the rows rather than adding a second
    ''' set.
    ''' </summary>
    Private Sub CopySqlAINSCData()
        '-------
        StrSql = "Delete from AINSC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        ' Because of the delete, the current-year table fetched below starts empty and serves only
        ' as a column template.
        Call RunSql(StrSql)
        'copy National Saving Certificates
        StrSql = "Select * from AINSC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString & "'"
        Dim dtAINSC As DataTable = GetTable(StrSql)
        If dtAINSC.Rows.Count > 0 Then
            StrSql = "Select * from AINSC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            Dim dtAINSC1 As DataTable = GetTable(StrSql)
            Dim dr As DataRow
            Dim intLoopCtr As Short
            For intLoopCtr = 0 To dtAINSC.Rows.Count - 1
                dr = dtAINSC1.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                ' Only certificates whose YearOfAccrual is 4 or less are carried forward. Val
                ' turns a blank into 0, so blank rows pass. A value of "5" fails, and the row made
                ' by NewRow is never added.
                If Val(dtAINSC.Rows(intLoopCtr)("YearOfAccrual").ToString) <= 4 Then
                    dr("MinorNo") = dtAINSC.Rows(intLoopCtr)("MinorNo").ToString
                    dr("NSCPurchaseDate") = dtAINSC.Rows(intLoopCtr)("NSCPurchaseDate").ToString
                    dr("NSCPurchaseAmt") = Val(dtAINSC.Rows(intLoopCtr)("NSCPurchaseAmt").ToString)
                    dtAINSC1.Rows.Add(dr)
                End If
            Next
            ' The save happens only inside the check. With no prior-year certificates, the delete
            ' above still leaves the current year without AINSC rows.
            Call UpdateDataSet(StrSql, dtAINSC1)
        End If

    End Sub
    ''' <summary>
    ''' Copies deductions together with their donation and 80CCE investment details, which are
    ''' nested under the Deduction check. Unabsorbed depreciation is copied as well and is checked
    ''' on its own.
    ''' </summary>
    Private Sub CopySQLDeductionData()
        Dim dtDeduction As New DataTable
        Dim dtDeduction1 As New DataTable
        StrSql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString & "'"
        dtDeduction = GetTable(StrSql)
        Dim dr As DataRow
        If dtDeduction.Rows.Count > 0 Then
            StrSql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            dtDeduction1 = GetTable(StrSql)
            Dim loop1 As Int16
            For loop1 = 0 To dtDeduction.Rows.Count - 1
                dr = dtDeduction1.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("Deduction") = dtDeduction.Rows(loop1)("Deduction").ToString
                dr("strDeduction") = dtDeduction.Rows(loop1)("strDeduction").ToString
                dr("DedOtherInfo") = dtDeduction.Rows(loop1)("DedOtherInfo").ToString()
                dtDeduction1.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtDeduction1)
            '------
            dtDeduction = New DataTable
            dtDeduction1 = New DataTable
            ' Donations are read only when the prior year has deduction rows. Each donee's name,
            ' address, PAN and purpose carry over.
            StrSql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString & "'"
            dtDeduction = GetTable(StrSql)
            If dtDeduction.Rows.Count > 0 Then
                StrSql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dtDeduction1 = GetTable(StrSql)
                For loop1 = 0 To dtDeduction.Rows.Count - 1
                    dr = dtDeduction1.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("strDonation") = dtDeduction.Rows(loop1)("strDonation").ToString
                    dr("Address1") = dtDeduction.Rows(loop1)("Address1").ToString
                    dr("City") = dtDeduction.Rows(loop1)("City").ToString
                    dr("State") = dtDeduction.Rows(loop1)("State").ToString
                    dr("PinCode") = dtDeduction.Rows(loop1)("PinCode").ToString
                    dr("PAN") = dtDeduction.Rows(loop1)("PAN").ToString
                    dr("DonationFor") = dtDeduction.Rows(loop1)("DonationFor").ToString
                    dtDeduction1.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtDeduction1)
            End If
            '------
            dtDeduction = New DataTable
            dtDeduction1 = New DataTable
            StrSql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString & "'"
            dtDeduction = GetTable(StrSql)
            If dtDeduction.Rows.Count > 0 Then
                StrSql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dtDeduction1 = GetTable(StrSql)
                For loop1 = 0 To dtDeduction.Rows.Count - 1
                    dr = dtDeduction1.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("InvestmentDesc") = dtDeduction.Rows(loop1)("InvestmentDesc").ToString
                    dr("InvestmentOthInfo") = dtDeduction.Rows(loop1)("InvestmentOthInfo").ToString()
                    dtDeduction1.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dtDeduction1)
            End If
        End If
        '-----
        dtDeduction = New DataTable
        dtDeduction1 = New DataTable
        StrSql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString & "'"
        dtDeduction = GetTable(StrSql)
        If dtDeduction.Rows.Count > 0 Then
            StrSql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            dtDeduction1 = GetTable(StrSql)
            Dim loop1 As Int16
            For loop1 = 0 To dtDeduction.Rows.Count - 1
                dr = dtDeduction1.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("DepYear") = dtDeduction.Rows(loop1)("DepYear").ToString
                dr("DepAmtCarriedForward") = dtDeduction.Rows(loop1)("DepAmtCarriedForward").ToString
                dr("AllowAmtCarriedForward") = dtDeduction.Rows(loop1)("AllowAmtCarriedForward").ToString
                dtDeduction1.Rows.Add(dr)
            Next
            Call UpdateDataSet(StrSql, dtDeduction1)
        End If


    End Sub
    ''' <summary>
    ''' Copies trust and institution schedules: ScheduleK persons, the single AOPTrustDetails
    ''' record, section and university details, projects, ScheduleLA and ScheduleET.
    ''' </summary>
    Private Sub CopySqlUtilizationofFundsData()
        Dim dtPrev As New DataTable
        Dim dt As New DataTable
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY.ToString & "'"
        dtPrev = GetTable(StrSql)
        Dim drNew As DataRow
        If dtPrev.Rows.Count > 0 Then
            StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            dt = GetTable(StrSql)
            For intLoop As Integer = 0 To dtPrev.Rows.Count - 1
                drNew = dt.NewRow
                drNew("AssesseeNo") = intAssesseeNo.ToString
                drNew("AY") = strAY.ToString
                ' Each ScheduleK person keeps the flag, three name parts, four address lines,
                ' state, PAN and PIN.
                drNew("Flag") = dtPrev.Rows(intLoop)("Flag").ToString
                drNew("FName") = dtPrev.Rows(intLoop)("FName").ToString
                drNew("MName") = dtPrev.Rows(intLoop)("MName").ToString
                drNew("LName") = dtPrev.Rows(intLoop)("LName").ToString
                drNew("Address1") = dtPrev.Rows(intLoop)("Address1").ToString
                drNew("Address2") = dtPrev.Rows(intLoop)("Address2").ToString
                drNew("Address3") = dtPrev.Rows(intLoop)("Address3").ToString
                drNew("Address4") = dtPrev.Rows(intLoop)("Address4").ToString
                drNew("StateName") = dtPrev.Rows(intLoop)("StateName").ToString
                drNew("PAN") = dtPrev.Rows(intLoop)("PAN").ToString
                drNew("Pin") = dtPrev.Rows(intLoop)("Pin").ToString
                dt.Rows.Add(drNew)
            Next
            Call UpdateDataSet(StrSql, dt)
        End If
        dtPrev = New DataTable
        dt = New DataTable
        StrSql = "Select * from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY.ToString & "'"
        dtPrev = GetTable(StrSql)
        ' AOPTrustDetails is treated as one record: only the first prior-year row is read and one
        ' row is added.
        If dtPrev.Rows.Count > 0 Then
            StrSql = "Select * from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            dt = GetTable(StrSql)
            drNew = dt.NewRow
            drNew("AssesseeNo") = intAssesseeNo.ToString
            drNew("AY") = strAY.ToString
            drNew("IsCharitable") = dtPrev.Rows(0)("IsCharitable").ToString
            drNew("IsCommercialUs215") = dtPrev.Rows(0)("IsCommercialUs215").ToString
            drNew("IsAggregate") = dtPrev.Rows(0)("IsAggregate").ToString
            drNew("IsClaimUs10") = dtPrev.Rows(0)("IsClaimUs10").ToString
            drNew("IsRegisterUs12A") = dtPrev.Rows(0)("IsRegisterUs12A").ToString
            drNew("RegNoUs12A") = dtPrev.Rows(0)("RegNoUs12A").ToString
            drNew("RegAuthority12A") = dtPrev.Rows(0)("RegAuthority12A").ToString
            drNew("RegDateUs12A") = dtPrev.Rows(0)("RegDateUs12A").ToString
            drNew("Activity") = dtPrev.Rows(0)("Activity").ToString
            drNew("IsApprovalUs35") = dtPrev.Rows(0)("IsApprovalUs35").ToString
            drNew("ApprRegNoUS35") = dtPrev.Rows(0)("ApprRegNoUS35").ToString
            drNew("ApprDateUS35") = dtPrev.Rows(0)("ApprDateUS35").ToString
            drNew("AuthorityUS35") = dtPrev.Rows(0)("AuthorityUS35").ToString
            drNew("ResearchUS35") = dtPrev.Rows(0)("ResearchUS35").ToString
            drNew("bussActivityUS35") = dtPrev.Rows(0)("bussActivityUS35").ToString
            drNew("IsApprovalUs80G") = dtPrev.Rows(0)("IsApprovalUs80G").ToString
            drNew("ApprNoUS80G") = dtPrev.Rows(0)("ApprNoUS80G").ToString
            drNew("DateUs80G") = dtPrev.Rows(0)("DateUs80G").ToString
            drNew("IsChange") = dtPrev.Rows(0)("IsChange").ToString
            drNew("IsPoliticalUs13A") = dtPrev.Rows(0)("IsPoliticalUs13A").ToString
            drNew("IsRegNo13A") = dtPrev.Rows(0)("IsRegNo13A").ToString
            drNew("PolRegNoUs13A") = dtPrev.Rows(0)("PolRegNoUs13A").ToString
            drNew("ElectoralTrust") = dtPrev.Rows(0)("ElectoralTrust").ToString
            drNew("ApprovalNo") = dtPrev.Rows(0)("ApprovalNo").ToString
            drNew("DateOfApproval") = dtPrev.Rows(0)("DateOfApproval").ToString
            drNew("FCRA") = dtPrev.Rows(0)("FCRA").ToString
            drNew("RegistrationNo") = dtPrev.Rows(0)("RegistrationNo").ToString
            drNew("DateOfRege") = dtPrev.Rows(0)("DateOfRege").ToString
            drNew("TotalAmt") = dtPrev.Rows(0)("TotalAmt").ToString
            drNew("purpose") = dtPrev.Rows(0)("purpose").ToString
            drNew("LiabletoTaxUS164") = dtPrev.Rows(0)("LiabletoTaxUS164").ToString()
            dt.Rows.Add(drNew)
        End If
        Call UpdateDataSet(StrSql, dt)

        dtPrev = New DataTable
        dt = New DataTable
        ' Each remaining schedule copies every prior-year row, restamped with the current
        ' AssesseeNo and AY, in the same way as above.
        StrSql = "Select * from AOPTrustOtherDetails2 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY.ToString & "'"
        dtPrev = GetTable(StrSql)
        If dtPrev.Rows.Count > 0 Then
            StrSql = "Select * from AOPTrustOtherDetails2 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            dt = GetTable(StrSql)
            For intLoop As Int16 = 0 To dtPrev.Rows.Count - 1
                drNew = dt.NewRow
                drNew("AssesseeNo") = intAssesseeNo.ToString
                drNew("AY") = strAY.ToString
                drNew("Section") = dtPrev.Rows(intLoop)("Section").ToString
                drNew("UniversityName") = dtPrev.Rows(intLoop)("UniversityName").ToString
                dt.Rows.Add(drNew)
            Next
        End If
        Call UpdateDataSet(StrSql, dt)

        dtPrev = New DataTable
        dt = New DataTable
        StrSql = "Select * from DetailsOfProject where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY.ToString & "'"
        dtPrev = GetTable(StrSql)
        If dtPrev.Rows.Count > 0 Then
            StrSql = "Select * from DetailsOfProject where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            dt = GetTable(StrSql)
            For intLoop As Int16 = 0 To dtPrev.Rows.Count - 1
                drNew = dt.NewRow
                drNew("AssesseeNo") = intAssesseeNo.ToString
                drNew("AY") = strAY.ToString
                drNew("ProjectName") = dtPrev.Rows(intLoop)("ProjectName").ToString
                drNew("NatureOfActivity") = dtPrev.Rows(intLoop)("NatureOfActivity").ToString
                drNew("Classification") = dtPrev.Rows(intLoop)("Classification").ToString
                drNew("ApprovalNo") = dtPrev.Rows(intLoop)("ApprovalNo").ToString
                drNew("ApprovingAuthority") = dtPrev.Rows(intLoop)("ApprovingAuthority").ToString
                drNew("SecExemption") = dtPrev.Rows(intLoop)("SecExemption").ToString
                dt.Rows.Add(drNew)
            Next
        End If
        Call UpdateDataSet(StrSql, dt)

        dtPrev = New DataTable
        dt = New DataTable
        StrSql = "Select * from ScheduleLA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY.ToString & "'"
        dtPrev = GetTable(StrSql)
        If dtPrev.Rows.Count > 0 Then
            StrSql = "Select * from ScheduleLA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            dt = GetTable(StrSql)
            For intLoop As Int16 = 0 To dtPrev.Rows.Count - 1
                drNew = dt.NewRow
                drNew("AssesseeNo") = intAssesseeNo.ToString
                drNew("AY") = strAY.ToString
                drNew("BooksMaintained") = dtPrev.Rows(intLoop)("BooksMaintained").ToString
                drNew("VoluntaryContribution") = dtPrev.Rows(intLoop)("VoluntaryContribution").ToString
                drNew("AccountAudited") = dtPrev.Rows(intLoop)("AccountAudited").ToString
                drNew("29CSubmitted") = dtPrev.Rows(intLoop)("29CSubmitted").ToString
                dt.Rows.Add(drNew)
            Next
        End If
        Call UpdateDataSet(StrSql, dt)
        dtPrev = New DataTable
        dt = New DataTable
        StrSql = "Select * from ScheduleET where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY.ToString & "'"
        dtPrev = GetTable(StrSql)
        If dtPrev.Rows.Count > 0 Then
            StrSql = "Select * from ScheduleET where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            dt = GetTable(StrSql)
            For intLoop As Int16 = 0 To dtPrev.Rows.Count - 1
                drNew = dt.NewRow
                drNew("AssesseeNo") = intAssesseeNo.ToString
                drNew("AY") = strAY.ToString
                drNew("BooksMaintained") = dtPrev.Rows(intLoop)("BooksMaintained").ToString
                drNew("RecordOfViluntary") = dtPrev.Rows(intLoop)("RecordOfViluntary").ToString
                drNew("RecordOfPerson") = dtPrev.Rows(intLoop)("RecordOfPerson").ToString
                drNew("AccountAudited") = dtPrev.Rows(intLoop)("AccountAudited").ToString
                drNew("rule17CA") = dtPrev.Rows(intLoop)("rule17CA").ToString
                dt.Rows.Add(drNew)
            Next
        End If
        Call UpdateDataSet(StrSql, dt)


    End Sub
    ''' <summary>
    ''' Builds current-year firm income for an assessee who is a partner. It runs only when the
    ''' assessee has no business rows yet for strAY and their PAN appears in any BussPartner row for
    ''' that year. It then adds one Income from Firm business and one BussIncomeFromFirm row per
    ''' matching partner record, and sets the BP income head.
    ''' </summary>
    Public Sub LoadInComeFromFirmDetails()
        Dim drNew As DataRow
        Dim strQry As String = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim dtBP As DataTable
        dtBP = GetTable(strQry)
        ' Any existing business row for the current year stops the routine. After one successful
        ' run the business row exists, so a rerun adds nothing.
        If dtBP.Rows.Count > 0 Then Exit Sub
        ' The partner search covers every assessee for the year and is keyed only on the PAN from
        ' the first row of dtAssessee. Backslashes and single quotes in the PAN are doubled so the
        ' value stays inside the quoted SQL literal.
        StrSql = "SELECT * FROM BussPartner WHERE AY = '" & strAY & "' And PartnerPAN = '" & dtAssessee.Rows(0)("PAN").ToString.Replace("\", "\\").Replace("'", "''") & "'"
        Dim dtPartner As DataTable = GetTable(StrSql)
        If dtPartner.Rows.Count > 0 Then
            drNew = dtBP.NewRow
            ' The firm-income business gets SrNo 1, and the BussIncomeFromFirm rows below use
            ' BussSrNo 1 to match it.
            drNew("SrNo") = 1
            drNew("AssesseeNo") = intAssesseeNo
            drNew("AY") = strAY
            drNew("BusinessName") = dtPartner.Rows(0)("PartnerName").ToString
            ' These fixed texts describe the business as firm income with maintained but unaudited
            ' books. The empty strings leave the audit section, net profit, nature and code blank.
            drNew("BusOrProfNature") = "Income from Firm"
            drNew("BookOfAccount") = "Maintained (Not-Audited)"
            drNew("AuditSection") = ""
            drNew("NetProfitLoss") = ""
            drNew("Business") = "Int. And Salary"
            drNew("BusinessNature") = ""
            drNew("BusinessCode") = ""
            dtBP.Rows.Add(drNew)
            ' The business row is saved first, so the firm-income rows that follow refer to an
            ' already stored business number 1.
            Call UpdateDataSet(strQry, dtBP)

            ' Filtering on BussSrNo = 1 as well targets the rows of the business just added, and
            ' the result supplies the schema for the new rows.
            strQry = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = 1"
            ' Clearing empties the in-memory table only after its row was saved, and dtBP is then
            ' replaced by the firm-income query result.
            dtBP.Clear()

            dtBP = GetTable(strQry)
            For inrLoop As Integer = 0 To dtPartner.Rows.Count - 1
                drNew = dtBP.NewRow
                drNew("AssesseeNo") = intAssesseeNo
                drNew("AY") = strAY
                drNew("BussSrNo") = 1
                ' The partner row's AssesseeNo identifies the firm. The firm's name and PAN are
                ' therefore looked up from that assessee's AssesseeInfo record, one query each per
                ' partner row.
                drNew("FirmName") = GetSqlvalue("SELECT AssesseeName FROM AssesseeInfo WHERE AssesseeNo = " & dtPartner.Rows(inrLoop)("AssesseeNo").ToString, Nothing)
                drNew("FirmPAN") = GetSqlvalue("SELECT PAN FROM AssesseeInfo WHERE AssesseeNo = " & dtPartner.Rows(inrLoop)("AssesseeNo").ToString, Nothing)
                ' FirmAudited is decided by the firm's own book-of-account entry for the same year
                ' and for the SrNo stored on the partner row.
                Dim strBOA As String = GetSqlvalue("SELECT BookOfAccount FROM BusinessProfessionDetails WHERE AssesseeNo = " & dtPartner.Rows(inrLoop)("AssesseeNo").ToString & " AND AY = '" & strAY & "' And SrNo = " & dtPartner.Rows(inrLoop)("SrNo").ToString, Nothing)
                ' Only the exact text "Audited" gives Yes. Anything else gives No, including an
                ' empty value and "Maintained (Not-Audited)".
                If strBOA = "Audited" Then
                    drNew("FirmAudited") = "Yes"
                Else
                    drNew("FirmAudited") = "No"
                End If
                ' Null partner salary, interest, profit share and capital balance are stored as 0;
                ' otherwise the raw value is copied.
                drNew("SalaryAllowable") = IIf(IsDBNull(dtPartner.Rows(inrLoop)("PartnerSal")), 0, dtPartner.Rows(inrLoop)("PartnerSal"))
                drNew("InterestAllowable") = IIf(IsDBNull(dtPartner.Rows(inrLoop)("PartnerInt")), 0, dtPartner.Rows(inrLoop)("PartnerInt"))
                ' The total is the numeric sum of the two values just stored. For example, salary
                ' 120000 and interest 30000 give 150000, and a null salary stored as 0 gives
                ' 30000.
                drNew("TotalSalaryInterest") = Val(drNew("SalaryAllowable")) + Val(drNew("InterestAllowable"))
                drNew("ProfitShare") = IIf(IsDBNull(dtPartner.Rows(inrLoop)("ProfitShare")), 0, dtPartner.Rows(inrLoop)("ProfitShare"))
                ' Multiplying by 100 turns the partner's profit ratio into a percentage, so a
                ' ratio of 0.25 becomes 25.
                drNew("ProfitPercent") = IIf(IsDBNull(dtPartner.Rows(inrLoop)("ProfitRatio")), 0, Val(dtPartner.Rows(inrLoop)("ProfitRatio")) * 100)
                drNew("CapitalBalanceOn31stMarch") = IIf(IsDBNull(dtPartner.Rows(inrLoop)("CapitalBalance")), 0, dtPartner.Rows(inrLoop)("CapitalBalance"))
                ' Actual salary and interest start at 0 in each new row; only the allowable
                ' figures come from the partner record.
                drNew("SalaryActual") = 0
                drNew("InterestActual") = 0
                dtBP.Rows.Add(drNew)

            Next
            Call UpdateDataSet(strQry, dtBP)
            'Update Income Head selection
            StrSql = "SELECT * FROM IncomeHeads WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            dtPartner.Clear()
            dtPartner = GetTable(StrSql)

            ' If an IncomeHeads row exists for the year, only its BP flag is set to 1 and the
            ' other heads are left untouched. Otherwise a new row is added with BP = 1 and every
            ' other head 0.
            If dtPartner.Rows.Count > 0 Then
                StrSql = "UPDATE IncomeHeads set BP = 1 WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                Call RunSql(StrSql)
            Else
                ' dtPartner was reloaded from IncomeHeads, so NewRow here yields an IncomeHeads
                ' row.
                drNew = dtPartner.NewRow
                drNew("AssesseeNo") = intAssesseeNo.ToString
                drNew("AY") = strAY
                drNew("Sal") = 0
                drNew("HP") = 0
                drNew("BP") = 1
                drNew("CG") = 0
                drNew("OS") = 0
                dtPartner.Rows.Add(drNew)
                Call UpdateDataSet(StrSql, dtPartner)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Carries residential status forward for all assessees at once. It does so only when the
    ''' current year has no Ass_ResidentStatus rows for anyone; a single existing row for strAY
    ''' skips the whole copy.
    ''' </summary>
    Public Sub CopuResDetails()
        StrSql = "Select count(AssesseeNo) from Ass_ResidentStatus where AY='" & strAY.ToString & "'"
        ' Val turns the count text into a number, and zero means no assessee has a current-year
        ' status yet.
        If Val(GetSqlvalue(StrSql, Nothing).ToString) = 0 Then
            StrSql = "Select * from Ass_ResidentStatus where AY='" & strPrevAY.ToString & "'"
            Dim dt As DataTable = GetTable(StrSql)
            ' The AssesseeNo = -1 filter is used to get a table with the Ass_ResidentStatus
            ' columns to add into. StrSql keeps this text for the UpdateDataSet call.
            StrSql = "Select * from Ass_ResidentStatus where AssesseeNo=-1"
            Dim dtN As DataTable = GetTable(StrSql)
            Dim drNew As DataRow
            For intLoop As Int16 = 0 To dt.Rows.Count - 1
                drNew = dtN.NewRow
                ' Each row keeps its own assessee number, converted with Val, rather than
                ' intAssesseeNo, because this routine copies every assessee's status.
                drNew("AssesseeNo") = Val(dt.Rows(intLoop)("AssesseeNo").ToString)
                drNew("AY") = strAY
                drNew("ResidentialStatus") = dt.Rows(intLoop)("ResidentialStatus").ToString
                drNew("SubResStatus") = dt.Rows(intLoop)("SubResStatus").ToString
                drNew("SevenProvo139YN") = dt.Rows(intLoop)("SevenProvo139YN").ToString
                drNew("Deposited1CroreYN") = dt.Rows(intLoop)("Deposited1CroreYN").ToString
                drNew("TravelExpensesYN") = dt.Rows(intLoop)("TravelExpensesYN").ToString
                drNew("ElectricYN") = dt.Rows(intLoop)("ElectricYN").ToString
                drNew("clauseiv7provisio139i") = dt.Rows(intLoop)("clauseiv7provisio139i").ToString
                dtN.Rows.Add(drNew)
            Next
            ' All the new rows are saved in one call after the loop.
            Call UpdateDataSet(StrSql, dtN)

        End If
    End Sub
End Class
