' Fills the business-income schedules of an income tax return form from database tables keyed by
' the current assessee number and assessment year, held in the form-level intAssesseeNo and strAY.
' FillScheduleBP loads the stored business list, add/less adjustments, book figures, partner
' salary and interest data and section-wise adjustments, then writes them into fixed cells of
' several FarPoint Spread sheets: business activities, P&L, the BP schedule, other information,
' section 10AA, ICDS and GST. Many target cells are added to rather than overwritten, so the
' sheets are expected to start blank. After writing, it calls the sheets' Change handlers directly
' so their derived figures follow the new inputs, with the BP handler run both midway and at the
' end.
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports DITRFunctions.TPITRMod1
Imports DITRFunctions.CryptorEngine
Imports DITRFunctions.SharedControls
Imports DITRFunctions
Imports Syncfusion.DocIO.DLS
Imports WebDriver
Imports OpenQA.Selenium
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in a fixed order: business rows and set-off flag, then net profit in BP cell (1,5),
    ''' then presumptive income, then the add/less items, then partner salary, then the section-wise
    ''' amounts for the other-information sheet, and last the 10AA, ICDS and GST lists. Later steps
    ''' read cells and variables set by earlier ones. For example, AddIncome reads cell (1,5), and
    ''' the excess-salary step replaces cell (51,5), which the add/less step may have set. Moving a
    ''' block therefore changes the figures produced.
    ''' </summary>
    Private Sub FillScheduleBP()
        Dim ITRBusinessDetailsTable As DataTable
        Dim dtInterestSalaryDetails As DataTable
        Dim dtBookDetails As DataTable
        Dim dtAddLess As DataTable
        Dim dtBusinessAdjustment As DataTable
        Dim I, J As Int16
        Dim InterestOfFirm As Double
        Dim SalaryAllowable As Double
        Dim SalaryToPartners As Double
        Dim TotalSalaryToPartners As Double
        ' OtherSpeculationLoss and Specified44AD44ADA hold net profit-or-loss totals, so they can
        ' be positive as well as negative.
        Dim OtherSpeculationLoss As Double
        Dim Specified44AD44ADA As Double
        ' AnyOthEx and OtherAdd are declared once for the whole method. Amounts gathered for one
        ' business therefore carry into the next pass of the presumptive loop unless a branch
        ' replaces them; only the 44AE branch replaces AnyOthEx.
        Dim AnyOthEx, OtherAdd As Double
        Dim AnyOtherAddition, AnyOtherDeduction As Double
        Dim dr As DataRow()
        Dim multibus As String
        Dim boolExp_44AD44ADA As Boolean = False
        Dim boolPresumptive As Boolean
        Dim blnSetOff As Boolean
        ' AddIncome keeps the net profit in BP cell (1,5) as it stood before presumptive income
        ' was added. The presumptive comparisons use it as a fixed base.
        Dim AddIncome As Double
        ' RowIndex is the next row to write in the 10AA sheet.
        Dim RowIndex As Int16

        ' Every query selects by the assessee number, concatenated as a number, and the AY, as
        ' quoted text. All five tables are read up front, so the loops below work on in-memory
        ' rows.
        strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString() + " AND AY = '" & strAY & "' "
        ITRBusinessDetailsTable = Connect.GetTable(strsql)

        strsql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString() + " And AY = '" & strAY & "'"
        dtBookDetails = Connect.GetTable(strsql)


        strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString() + " AND AY = '" & strAY & "'"
        dtAddLess = Connect.GetTable(strsql)


        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString() + " AND AY = '" & strAY & "'"
        dtBusinessAdjustment = Connect.GetTable(strsql)

        strsql = "SELECT * FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString() + " AND AY = '" & strAY & "'"
        dtInterestSalaryDetails = Connect.GetTable(strsql)
        ' multibus starts empty. When there is no salary/interest row, the "True" checks in the
        ' presumptive step and the deduction step both fail.
        multibus = ""
        ' Only the first salary/interest row supplies the multi-business flag, partner salary and
        ' partner interest. Assigning the text to Double converts it implicitly, which needs
        ' Option Strict off.
        If dtInterestSalaryDetails.Rows.Count > 0 Then
            multibus = dtInterestSalaryDetails.Rows(0)("MultiBuss").ToString()
            SalaryToPartners = dtInterestSalaryDetails.Rows(0)("SalaryToPartners").ToString()
            InterestOfFirm = dtInterestSalaryDetails.Rows(0)("InterestToPartners").ToString()
        End If

        ' With no business rows, the whole schedule-building block is skipped, and only the
        ' partner salary, section-wise, 10AA, ICDS and GST steps below run.
        If ITRBusinessDetailsTable.Rows.Count > 0 Then
            For I = 0 To ITRBusinessDetailsTable.Rows.Count - 1
                ' Grows the activity sheet one row ahead so a blank row always follows the last
                ' filled one. With RowCount 3, writing row I = 2 first raises RowCount to 4.
                If I >= sprBusinessActivity_Sheet1.RowCount - 1 Then sprBusinessActivity_Sheet1.RowCount += 1
                sprBusinessActivity_Sheet1.Cells(I, 0).Text = ITRBusinessDetailsTable.Rows(I)("BusinessCode").ToString()
                sprBusinessActivity_Sheet1.Cells(I, 1).Text = ITRBusinessDetailsTable.Rows(I)("BusinessName").ToString()
                sprBusinessActivity_Sheet1.Cells(I, 2).Text = ITRBusinessDetailsTable.Rows(I)("BusinessNature").ToString()
                ' Column 3 shows the audit section. A 44AD row also sets boolExp_44AD44ADA. Rows
                ' with any other section are checked for the goods-carriage business type.
                Select Case ITRBusinessDetailsTable.Rows(I)("AuditSection").ToString()
                    Case "44AD"
                        sprBusinessActivity_Sheet1.Cells(I, 3).Text = "44AD"
                        boolExp_44AD44ADA = True
                    Case "44ADA"
                        sprBusinessActivity_Sheet1.Cells(I, 3).Text = "44ADA"
                    Case Else
                        ' For a goods-carriage business, the P&L detail table dtPL_44AE is cleared
                        ' and rebuilt from every BussGoodsCarriage row of the assessee, not only
                        ' the rows of this business. Several such businesses therefore leave the
                        ' same final content.
                        If ITRBusinessDetailsTable.Rows(I)("Business").ToString() = "44AE Details" Then
                            sprBusinessActivity_Sheet1.Cells(I, 3).Text = "44AE"
                            strsql = "select * FROM BussGoodsCarriage where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
                            Dim dt44AE As DataTable = Connect.GetTable(strsql)
                            Dim sum44AE As Double = 0
                            dtPL_44AE.Clear()
                            For K As Int16 = 0 To dt44AE.Rows.Count - 1
                                Dim dr44AE As DataRow = dtPL_44AE.NewRow()
                                dr44AE("AssesseeNo") = intAssesseeNo
                                dr44AE("AY") = strAY
                                ' Each detail row takes the Tag stored on P&L cell (114,5) as its
                                ' Description, and col1 holds the vehicle description in upper
                                ' case.
                                dr44AE("Description") = sprPLAccount_Sheet1.Cells(114, 5).Tag
                                dr44AE("col1") = UCase(dt44AE.Rows(K)("Desc44AE").ToString())
                                ' OwnedType maps Owned, Leased and Hired to OWN, LEASE and HIRED.
                                ' Any other value leaves col2 unassigned in the new row.
                                If dt44AE.Rows(K)("OwnedType").ToString() = "Owned" Then
                                    dr44AE("col2") = "OWN"
                                ElseIf dt44AE.Rows(K)("OwnedType").ToString() = "Leased" Then
                                    dr44AE("col2") = "LEASE"
                                ElseIf dt44AE.Rows(K)("OwnedType").ToString() = "Hired" Then
                                    dr44AE("col2") = "HIRED"
                                End If
                                ' Tonnage and months go through Val, so blank or non-numeric text
                                ' becomes 0.
                                dr44AE("col3") = Val(dt44AE.Rows(K)("NoofTon").ToString())
                                dr44AE("col4") = Val(dt44AE.Rows(K)("Months").ToString())
                                ' col5 keeps the larger of the shown and the computed income, and
                                ' the same amount goes into sum44AE. With 45000 shown and 52000
                                ' computed, the row holds 52000. On a tie the shown figure is
                                ' taken, which is the same amount.
                                If Val(dt44AE.Rows(K)("Income44AEShown").ToString()) >= Val(dt44AE.Rows(K)("Income44AE").ToString()) Then
                                    dr44AE("col5") = Val(dt44AE.Rows(K)("Income44AEShown").ToString())
                                    sum44AE = sum44AE + Val(dt44AE.Rows(K)("Income44AEShown").ToString())
                                Else
                                    dr44AE("col5") = Val(dt44AE.Rows(K)("Income44AE").ToString())
                                    sum44AE = sum44AE + Val(Val(dt44AE.Rows(K)("Income44AE").ToString()))
                                End If
                                dtPL_44AE.Rows.Add(dr44AE)
                            Next
                            ' The goods-carriage total replaces the value in P&L cell (119,6)
                            ' rather than adding to it.
                            sprPLAccount_Sheet1.Cells(119, 6).Value = sum44AE
                        End If
                End Select

                ' blnBPSetOff is a form-level flag taken from each row's SetOffFlag. DBNull gives
                ' False; otherwise Val of the text is converted, so 0 gives False and any other
                ' number gives True. It is reassigned on every pass, so the last business row
                ' decides it.
                blnBPSetOff = IIf(IsDBNull(ITRBusinessDetailsTable.Rows(I)("SetOffFlag")) = True, False, Val(ITRBusinessDetailsTable.Rows(I)("SetOffFlag").ToString()))

                ' For firm or LLP income, the allowable salary and interest summed over all
                ' BussIncomeFromFirm rows of the assessee are written to BP cells (71,5) and
                ' (74,5). The query is the same for every such business row, so repeats rewrite
                ' the same figures.
                If ITRBusinessDetailsTable.Rows(I)("BusOrProfNature").ToString() = "Income from Firm" Or ITRBusinessDetailsTable.Rows(I)("BusOrProfNature").ToString() = "Income from LLP" Then
                    ' The SQL Server query converts each column to bigint before SUM, while the
                    ' MySQL query sums the stored values directly. Both return a single aggregate
                    ' row.
                    If blnIsMySql = False Then
                        strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString() + " AND AY = '" & strAY & "'"
                    Else
                        strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString() + " AND AY = '" & strAY & "'"
                    End If
                    dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)
                    If dt1.Rows.Count > 0 Then
                        sprSchBP_Sheet1.Cells(71, 5).Text = Val(dt1.Rows(0)("SalaryAllowable").ToString())
                        sprSchBP_Sheet1.Cells(74, 5).Text = Val(dt1.Rows(0)("InterestAllowable").ToString())
                    End If
                End If
            Next
            ' These two passes total net profit or loss separately for speculation and specified
            ' businesses. The totals decide whether the user is asked below and feed the
            ' speculation and specified parts of the schedule.
            For K As Integer = 0 To ITRBusinessDetailsTable.Rows.Count - 1
                If ITRBusinessDetailsTable.Rows(K)("BusOrProfNature").ToString() = "Speculation Business" Then OtherSpeculationLoss = OtherSpeculationLoss + Val(ITRBusinessDetailsTable.Rows(K)("NetProfitLoss").ToString())
            Next
            For K As Integer = 0 To ITRBusinessDetailsTable.Rows.Count - 1
                If ITRBusinessDetailsTable.Rows(K)("BusOrProfNature").ToString() = "Specified Business" Then Specified44AD44ADA = Specified44AD44ADA + Val(ITRBusinessDetailsTable.Rows(K)("NetProfitLoss").ToString())
            Next

            ' The prompt appears only when either total is nonzero. Speculation rows of +5000 and
            ' -5000 sum to 0, so with no specified amount the question is skipped and every row
            ' goes into cell (1,5).
            If OtherSpeculationLoss <> 0 Or Specified44AD44ADA <> 0 Then
                ' On Yes, cell (1,5) receives every business's net profit or loss, speculation and
                ' specified included. The two totals are recorded in (2,5) and (3,5) and repeated
                ' in (111,5) and (116,5) for the speculation and specified parts of the schedule.
                If MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    For K As Integer = 0 To ITRBusinessDetailsTable.Rows.Count - 1
                        ' Each amount is added to the cell's current value, so cell (1,5) must be
                        ' blank or zero before this method runs.
                        sprSchBP_Sheet1.Cells(1, 5).Text = Val(sprSchBP_Sheet1.Cells(1, 5).Value) + Val(ITRBusinessDetailsTable.Rows(K)("NetProfitLoss").ToString())
                    Next
                    sprSchBP_Sheet1.Cells(2, 5).Text = OtherSpeculationLoss
                    sprSchBP_Sheet1.Cells(3, 5).Text = Specified44AD44ADA
                    sprSchBP_Sheet1.Cells(111, 5).Text = sprSchBP_Sheet1.Cells(2, 5).Text
                    sprSchBP_Sheet1.Cells(116, 5).Text = sprSchBP_Sheet1.Cells(3, 5).Text
                    blnSetOff = True
                Else
                    ' On No, DataTable.Select leaves out speculation and specified rows, so cell
                    ' (1,5) holds only the other businesses. (111,5) and (116,5) receive the two
                    ' totals directly, and (2,5) and (3,5) are left untouched.
                    dr = ITRBusinessDetailsTable.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "")
                    For Each drBusiness As DataRow In dr
                        sprSchBP_Sheet1.Cells(1, 5).Text = Val(sprSchBP_Sheet1.Cells(1, 5).Value) + Val(drBusiness("NetProfitLoss").ToString())
                    Next
                    sprSchBP_Sheet1.Cells(111, 5).Text = OtherSpeculationLoss
                    sprSchBP_Sheet1.Cells(116, 5).Text = Specified44AD44ADA
                    blnSetOff = False
                End If
            Else
                ' When neither total is nonzero, every row's net profit or loss is summed into
                ' (1,5) with no question asked.
                For K As Integer = 0 To ITRBusinessDetailsTable.Rows.Count - 1
                    sprSchBP_Sheet1.Cells(1, 5).Text = Val(sprSchBP_Sheet1.Cells(1, 5).Value) + Val(ITRBusinessDetailsTable.Rows(K)("NetProfitLoss").ToString())
                Next
                blnSetOff = False
            End If
            ' AddIncome is taken here, after the net profit is in place and before any presumptive
            ' income is added to the schedule.
            AddIncome = Val(sprSchBP_Sheet1.Cells(1, 5).Value)
            ' Presumptive pass: speculation and specified rows are excluded. Only rows whose
            ' Business value is 44AD, 44ADA or 44AE Details set boolPresumptive and reach the
            ' calculation below.
            For I = 0 To ITRBusinessDetailsTable.Rows.Count - 1
                If ITRBusinessDetailsTable.Rows(I)("BusOrProfNature").ToString() <> "Speculation Business" And ITRBusinessDetailsTable.Rows(I)("BusOrProfNature").ToString() <> "Specified Business" Then
                    Select Case ITRBusinessDetailsTable.Rows(I)("Business").ToString()
                        Case "44AD Details"
                            ' Deemed profit for a 44AD business comes from its BookAccountDetails
                            ' rows matched by BussSrNo = SrNo. Civil construction uses
                            ' DeemedProfit, bond agents use GovtAgentIncome, and all others use
                            ' DeemedProfit plus Account6per; DeemedProfit 80000 with Account6per
                            ' 12000 adds 92000.
                            Select Case ITRBusinessDetailsTable.Rows(I)("BusOrProfNature").ToString().Trim()
                                Case "Civil Construction (Contractor)"
                                    For K As Integer = 0 To dtBookDetails.Rows.Count - 1
                                        If dtBookDetails.Rows(K)("BussSrNo").ToString() = ITRBusinessDetailsTable.Rows(I)("SrNo").ToString() Then
                                            AnyOthEx = AnyOthEx + Val(dtBookDetails.Rows(K)("DeemedProfit").ToString())
                                        End If
                                    Next
                                Case "Agents of Govt. Bonds & Securities"
                                    For K As Integer = 0 To dtBookDetails.Rows.Count - 1
                                        If dtBookDetails.Rows(K)("BussSrNo").ToString() = ITRBusinessDetailsTable.Rows(I)("SrNo").ToString() Then
                                            AnyOthEx = AnyOthEx + Val(dtBookDetails.Rows(K)("GovtAgentIncome").ToString())
                                        End If
                                    Next
                                Case Else
                                    For K As Integer = 0 To dtBookDetails.Rows.Count - 1
                                        If dtBookDetails.Rows(K)("BussSrNo").ToString() = ITRBusinessDetailsTable.Rows(I)("SrNo").ToString() Then
                                            AnyOthEx = AnyOthEx + Val(dtBookDetails.Rows(K)("DeemedProfit").ToString()) + Val(dtBookDetails.Rows(K)("Account6per").ToString())
                                        End If
                                    Next
                            End Select
                            boolPresumptive = True
                        Case "44ADA Details"
                            ' A 44ADA business adds DeemedProfit from its matched book rows.
                            For K As Integer = 0 To dtBookDetails.Rows.Count - 1
                                If dtBookDetails.Rows(K)("BussSrNo").ToString() = ITRBusinessDetailsTable.Rows(I)("SrNo").ToString() Then
                                    AnyOthEx = AnyOthEx + Val(dtBookDetails.Rows(K)("DeemedProfit").ToString())
                                End If
                            Next
                            boolPresumptive = True
                        Case "44AE Details"
                            ' For 44AE, the database sum of Income44AE for this business replaces
                            ' AnyOthEx instead of adding to it. The SQL Server form again converts
                            ' to bigint before summing.
                            If blnIsMySql = False Then
                                strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString() + " AND AY = '" & strAY & "' AND BussSrNo = " + ITRBusinessDetailsTable.Rows(I)("SrNo").ToString()
                            Else
                                strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString() + " AND AY = '" & strAY & "' AND BussSrNo = " + ITRBusinessDetailsTable.Rows(I)("SrNo").ToString()
                            End If
                            ' The returned value passes through ToString and then Val to become a
                            ' number.
                            AnyOthEx = Val(Connect.Getsqlvalue(strsql, Nothing).ToString())
                            boolPresumptive = True
                    End Select
                    If boolPresumptive = True Then
                        ' netsrl is this business's own net profit or loss, which the 44AD branch
                        ' below compares with the deemed amount.
                        Dim netsrl As Double = Val(ITRBusinessDetailsTable.Rows(I)("NetProfitLoss").ToString())
                        ' OtherAdd nets this business's add/less entries: Add rows raise it and
                        ' Less rows lower it. Add 10000 with Less 4000 raises it by 6000.
                        For K As Integer = 0 To dtAddLess.Rows.Count - 1
                            If dtAddLess.Rows(K)("AddLessType").ToString() = "Add" And dtAddLess.Rows(K)("BussSrNo").ToString() = ITRBusinessDetailsTable.Rows(I)("SrNo").ToString() Then
                                OtherAdd = OtherAdd + Val(dtAddLess.Rows(K)("AddLessAmt").ToString())
                            End If
                        Next
                        For K As Integer = 0 To dtAddLess.Rows.Count - 1
                            If dtAddLess.Rows(K)("AddLessType").ToString() = "Less" And dtAddLess.Rows(K)("BussSrNo").ToString() = ITRBusinessDetailsTable.Rows(I)("SrNo").ToString() Then
                                OtherAdd = OtherAdd - Val(dtAddLess.Rows(K)("AddLessAmt").ToString())
                            End If
                        Next
                        ' TotalProfits and salaryallow total BookProfit and SalaryAllowable from
                        ' this business's salary/interest rows. TotalProfits is reset by its
                        ' initializer on each pass. salaryallow has no initializer, so, as with VB
                        ' block variables, it keeps the value from the previous pass.
                        Dim TotalProfits As Double = 0
                        For J = 0 To dtInterestSalaryDetails.Rows.Count - 1
                            If dtInterestSalaryDetails.Rows(J)("BussSrNo").ToString() = ITRBusinessDetailsTable.Rows(I)("SrNo").ToString() Then
                                TotalProfits = TotalProfits + Val(dtInterestSalaryDetails.Rows(J)("BookProfit").ToString())
                            End If
                        Next
                        Dim salaryallow As Double
                        For J = 0 To dtInterestSalaryDetails.Rows.Count - 1
                            If dtInterestSalaryDetails.Rows(J)("BussSrNo").ToString() = ITRBusinessDetailsTable.Rows(I)("SrNo").ToString() Then
                                salaryallow = salaryallow + Val(dtInterestSalaryDetails.Rows(J)("SalaryAllowable").ToString())
                            End If
                        Next
                        ' When both totals are zero, AnyOthEx stays as gathered above and no
                        ' comparison is made.
                        If TotalProfits = 0 And salaryallow = 0 Then
                        Else
                            ' With the multi-business flag equal to the exact text "True", a
                            ' positive AnyOthEx stands. If AnyOthEx is zero or less, AddIncome +
                            ' OtherAdd is used when it is at least as large.
                            If multibus = "True" And AnyOthEx > 0 Then
                                AnyOthEx = AnyOthEx
                            ElseIf multibus = "True" Then
                                If AddIncome + OtherAdd >= AnyOthEx Then
                                    AnyOthEx = AddIncome + OtherAdd
                                Else
                                    AnyOthEx = AnyOthEx
                                End If
                            Else
                                ' Without the flag, the larger of AddIncome + partner salary +
                                ' interest and AnyOthEx is kept. AddIncome 200000, salary 60000
                                ' and interest 40000 against 250000 give 300000.
                                If AddIncome + SalaryToPartners + InterestOfFirm > AnyOthEx Then
                                    AnyOthEx = AddIncome + SalaryToPartners + InterestOfFirm
                                End If
                            End If
                        End If
                        ' The chosen amount is added into BP cell (89,5) for 44AD, (90,5) for
                        ' 44ADA or (91,5) for 44AE. For 44AD the larger of netsrl and AnyOthEx is
                        ' added, so netsrl 120000 against 96000 adds 120000.
                        Select Case ITRBusinessDetailsTable.Rows(I)("Business").ToString()
                            Case "44AD Details"
                                sprSchBP_Sheet1.Cells(89, 5).Text = Val(sprSchBP_Sheet1.Cells(89, 5).Value) + IIf(netsrl > AnyOthEx, netsrl, AnyOthEx)
                            Case "44ADA Details"
                                sprSchBP_Sheet1.Cells(90, 5).Text = Val(sprSchBP_Sheet1.Cells(90, 5).Value) + AnyOthEx
                            Case "44AE Details"
                                sprSchBP_Sheet1.Cells(91, 5).Text = Val(sprSchBP_Sheet1.Cells(91, 5).Value) + AnyOthEx
                        End Select
                    End If
                    ' The flag is cleared after each eligible row, so a later row with an
                    ' unmatched Business value cannot reuse it.
                    boolPresumptive = False
                End If
            Next
            ' Negative presumptive totals are floored at zero, so -3000 becomes 0. The floored
            ' values are then copied to cells (9,5), (10,5) and (11,5).
            sprSchBP_Sheet1.Cells(89, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(89, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(89, 5).Value))
            sprSchBP_Sheet1.Cells(90, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(90, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(90, 5).Value))
            sprSchBP_Sheet1.Cells(91, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(91, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(91, 5).Value))

            sprSchBP_Sheet1.Cells(9, 5).Text = Val(sprSchBP_Sheet1.Cells(89, 5).Value)
            sprSchBP_Sheet1.Cells(10, 5).Text = Val(sprSchBP_Sheet1.Cells(90, 5).Value)
            sprSchBP_Sheet1.Cells(11, 5).Text = Val(sprSchBP_Sheet1.Cells(91, 5).Value)

            ' Add/less pass: each row's AddLessDesc picks the BP cell it feeds. Compute-based
            ' branches total every row with that description across all businesses, so a repeated
            ' description rewrites the same total instead of doubling. Branches that read
            ' dtAddLess.Rows(K) either overwrite the cell with the current row, so the last row
            ' wins, or add to the cell.
            If dtAddLess.Rows.Count > 0 Then
                For K As Integer = 0 To dtAddLess.Rows.Count - 1
                    Select Case dtAddLess.Rows(K)("AddLessDesc").ToString().Trim()
                        Case "Depreciation debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(43, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString())

                        Case "Depreciation allowable as per Income Tax act"
                            sprSchBP_Sheet1.Cells(45, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString())

                        Case "Income credited to P&L A/c consider under other heads of income"
                            ' This branch reads dtBusinessAdjustment, not dtAddLess.
                            ' OtherHeadsIncome amounts split into house property (4,5), capital
                            ' gain (5,5) and other sources (6,5).
                            sprSchBP_Sheet1.Cells(4, 5).Text = Val(dtBusinessAdjustment.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString())
                            sprSchBP_Sheet1.Cells(5, 5).Text = Val(dtBusinessAdjustment.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString())
                            sprSchBP_Sheet1.Cells(6, 5).Text = Val(dtBusinessAdjustment.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources'").ToString())

                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            ' Expenses under 'Expence Other Heads Income' split the same way into
                            ' (34,5), (35,5) and (36,5). The section name must match that stored
                            ' text exactly.
                            sprSchBP_Sheet1.Cells(34, 5).Text = Val(dtBusinessAdjustment.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString())
                            sprSchBP_Sheet1.Cells(35, 5).Text = Val(dtBusinessAdjustment.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString())
                            sprSchBP_Sheet1.Cells(36, 5).Text = Val(dtBusinessAdjustment.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString())

                        Case "Exempt Income included  in P & L A/c"
                            ' Firm and AOP/BOI shares of exempt income go to (29,5) and (30,5).
                            ' Every other PL Exempt row becomes a detail row in dtBP_Exempt,
                            ' labelled with the Tag of cell (31,3), and its amount is added to
                            ' (31,5).
                            sprSchBP_Sheet1.Cells(29, 5).Text = Val(dtBusinessAdjustment.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString())
                            sprSchBP_Sheet1.Cells(30, 5).Text = Val(dtBusinessAdjustment.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString())
                            Dim drResult() As DataRow = dtBusinessAdjustment.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "")
                            dtBP_Exempt.Clear()
                            For Each drnew As DataRow In drResult
                                Dim drnew2 As DataRow = dtBP_Exempt.NewRow()
                                drnew2("AssesseeNo") = intAssesseeNo
                                drnew2("AY") = strAY
                                drnew2("Description") = sprSchBP_Sheet1.Cells(31, 3).Tag
                                drnew2("col1") = drnew("Description").ToString()
                                drnew2("col2") = Val(drnew("Amount").ToString())
                                dtBP_Exempt.Rows.Add(drnew2)
                                sprSchBP_Sheet1.Cells(31, 5).Value = Val(sprSchBP_Sheet1.Cells(31, 5).Value) + Val(drnew("Amount").ToString())
                            Next

                        Case "Expenses debited to P & L A/c related to exempt income"
                            sprSchBP_Sheet1.Cells(39, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString())

                        Case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A"
                            sprSchBP_Sheet1.Cells(40, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString())
                            ' The section 14A disallowance is also copied to other-information
                            ' cell (106,4).
                            sprOI_Sheet1.Cells(106, 4).Text = Val(sprSchBP_Sheet1.Cells(40, 5).Value)

                        Case "Amount debited to P & L A/c to the extent disallowable u/s 36"
                            sprSchBP_Sheet1.Cells(49, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString())

                        Case "Amount debited to P & L A/c to the extent disallowable u/s 37"
                            sprSchBP_Sheet1.Cells(50, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString())

                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40"
                            sprSchBP_Sheet1.Cells(51, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString())

                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40A"
                            sprSchBP_Sheet1.Cells(52, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString())

                        Case "Amount debited to P & L A/c disallowable u/s 43B"
                            sprSchBP_Sheet1.Cells(53, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString())

                        Case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006"
                            sprSchBP_Sheet1.Cells(54, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString())

                        Case "Deemed income u/s 41"
                            sprSchBP_Sheet1.Cells(55, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString())
                            ' Deemed income u/s 41 is also copied to other-information cell
                            ' (104,4).
                            sprOI_Sheet1.Cells(104, 4).Text = Val(sprSchBP_Sheet1.Cells(55, 5).Value)

                        Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"
                            Dim drDeemedIncome As DataRow()
                            Dim decr As DataRow
                            ' Section '33' adjustment rows map by exact Description to cells
                            ' (56,5) through (67,5). The amount is written as its raw text, and
                            ' unlisted descriptions are ignored.
                            drDeemedIncome = dtBusinessAdjustment.Select("SectionName = '33'", "")
                            For Each decr In drDeemedIncome
                                Select Case decr("Description").ToString()
                                    Case "Deemed Income u/s 32AC"
                                        sprSchBP_Sheet1.Cells(56, 5).Text = decr("Amount").ToString()
                                    Case "Deemed Income u/s 32AD"
                                        sprSchBP_Sheet1.Cells(57, 5).Text = decr("Amount").ToString()
                                    Case "Deemed income u/s 33AB"
                                        sprSchBP_Sheet1.Cells(58, 5).Text = decr("Amount").ToString()
                                    Case "Deemed income u/s 33ABA"
                                        sprSchBP_Sheet1.Cells(59, 5).Text = decr("Amount").ToString()
                                    Case "Deemed income u/s 35ABA"
                                        sprSchBP_Sheet1.Cells(60, 5).Text = decr("Amount").ToString()
                                    Case "Deemed income u/s 35ABB"
                                        sprSchBP_Sheet1.Cells(61, 5).Text = decr("Amount").ToString()
                                    Case "Deemed income u/s 35AC"
                                        sprSchBP_Sheet1.Cells(62, 5).Text = decr("Amount").ToString()
                                    Case "Deemed Income u/s 40A(3A)"
                                        sprSchBP_Sheet1.Cells(63, 5).Text = decr("Amount").ToString()
                                    Case "Deemed income u/s 33AC"
                                        sprSchBP_Sheet1.Cells(64, 5).Text = decr("Amount").ToString()
                                    Case "Deemed income u/s 72A"
                                        sprSchBP_Sheet1.Cells(65, 5).Text = decr("Amount").ToString()
                                    Case "Deemed income u/s 80HHD"
                                        sprSchBP_Sheet1.Cells(66, 5).Text = decr("Amount").ToString()
                                    Case "Deemed income u/s 80-IA"
                                        sprSchBP_Sheet1.Cells(67, 5).Text = decr("Amount").ToString()
                                End Select
                            Next

                        Case "Deemed income under section 43CA"
                            sprSchBP_Sheet1.Cells(69, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'").ToString())

                        Case "Deduction allowable u/s 32(1)(iii)"
                            sprSchBP_Sheet1.Cells(79, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'").ToString())

                        Case "Deduction u/s 35 in excess of amount debited to P & L A/c"
                            ' These three cells take the Compute result as returned, without
                            ' passing it through Val as the other branches do.
                            sprSchBP_Sheet1.Cells(81, 5).Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'")

                        Case "Amt disallowable u/s 40 in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(82, 5).Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'")
                            ' The amount for the earlier-year section 40 disallowance is also
                            ' placed in other-information cell (64,4).
                            sprOI_Sheet1.Cells(64, 4).Value = Val(sprSchBP_Sheet1.Cells(82, 5).Value)

                        Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(83, 5).Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'")

                        Case "Deduction in accordance with section 28 to 44DA (Speculative Business)"
                            ' The suffixed speculation and specified deduction rows write only the
                            ' current row's amount, so the last such row stays. The loop after the
                            ' add/less pass then adds more to cells (113,5) and (118,5).
                            sprSchBP_Sheet1.Cells(113, 5).Text = Val(dtAddLess.Rows(K)("AddLessAmt").ToString())

                        Case "Deduction in accordance with section 28 to 44DA (Specified Business)"
                            sprSchBP_Sheet1.Cells(118, 5).Text = Val(dtAddLess.Rows(K)("AddLessAmt").ToString())

                        ' ICDS and 145A decreases accumulate in (85,5), and increases in (77,5).
                        ' 145A rows count only when positive; they also set other-information cell
                        ' (7,4) to "Yes" and put the amount in (9,4) for a decrease or (8,4) for
                        ' an increase.
                        Case "Decrease in Profit or Increase in Loss on account of ICDS adjustments"
                            sprSchBP_Sheet1.Cells(85, 5).Text = Val(sprSchBP_Sheet1.Cells(85, 5).Value) + Val(dtAddLess.Rows(K)("AddLessAmt").ToString())
                        Case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A"
                            If Val(dtAddLess.Rows(K)("AddLessAmt").ToString()) > 0 Then
                                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
                                sprOI_Sheet1.Cells(9, 4).Text = Val(dtAddLess.Rows(K)("AddLessAmt").ToString())
                                sprSchBP_Sheet1.Cells(85, 5).Text = Val(sprSchBP_Sheet1.Cells(85, 5).Value) + Val(dtAddLess.Rows(K)("AddLessAmt").ToString())
                            End If

                        Case "Increase in Profit or Decrease in Loss on account of ICDS adjustments"
                            sprSchBP_Sheet1.Cells(77, 5).Text = Val(sprSchBP_Sheet1.Cells(77, 5).Value) + Val(dtAddLess.Rows(K)("AddLessAmt").ToString())
                        Case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A"
                            If Val(dtAddLess.Rows(K)("AddLessAmt").ToString()) > 0 Then
                                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
                                sprOI_Sheet1.Cells(8, 4).Text = Val(dtAddLess.Rows(K)("AddLessAmt").ToString())
                                sprSchBP_Sheet1.Cells(77, 5).Text = Val(sprSchBP_Sheet1.Cells(77, 5).Value) + Val(dtAddLess.Rows(K)("AddLessAmt").ToString())
                            End If

                        Case "Deduction in accordance with section 35AD"
                            ' Section 35AD deduction overwrites (120,5) with the current row's
                            ' amount.
                            sprSchBP_Sheet1.Cells(120, 5).Text = Val(dtAddLess.Rows(K)("AddLessAmt").ToString())

                        ' Unlisted descriptions go into running totals by AddLessType, which are
                        ' written to (70,5) and (84,5) after the loop. A row whose type is neither
                        ' Add nor Less is left out.
                        Case Else
                            If dtAddLess.Rows(K)("AddLessType") = "Add" Then
                                AnyOtherAddition = AnyOtherAddition + Val(dtAddLess.Rows(K)("AddLessAmt").ToString())
                            ElseIf dtAddLess.Rows(K)("AddLessType") = "Less" Then
                                AnyOtherDeduction = AnyOtherDeduction + Val(dtAddLess.Rows(K)("AddLessAmt").ToString())
                            End If
                    End Select
                Next
                sprSchBP_Sheet1.Cells(70, 5).Text = AnyOtherAddition
                sprSchBP_Sheet1.Cells(84, 5).Text = AnyOtherDeduction
            End If
            ' Here the flag is compared without regard to case. Partner interest and salary are
            ' added to deduction cell (84,5): 15000 there with 40000 interest and 60000 salary
            ' gives 115000.
            If UCase(multibus) = "TRUE" Then
                sprSchBP_Sheet1.Cells(84, 5).Text = Val(sprSchBP_Sheet1.Cells(84, 5).Value) + InterestOfFirm + SalaryToPartners
            End If
            ' For each speculation or specified business, its own "Any other item..." additions
            ' and unsuffixed "Deduction in accordance with section 28 to 44DA" rows, matched by
            ' BussSrNo, are added to (112,5)/(113,5) or (117,5)/(118,5). Rows stored under the
            ' bracketed descriptions handled earlier do not match these filters.
            If OtherSpeculationLoss <> 0 Or Specified44AD44ADA <> 0 Then
                For I = 0 To ITRBusinessDetailsTable.Rows.Count - 1
                    If ITRBusinessDetailsTable.Rows(I)("BusOrProfNature").ToString() = "Speculation Business" Then
                        sprSchBP_Sheet1.Cells(112, 5).Text = Val(sprSchBP_Sheet1.Cells(112, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & ITRBusinessDetailsTable.Rows(I)("SrNo").ToString() & "").ToString())
                        sprSchBP_Sheet1.Cells(113, 5).Text = Val(sprSchBP_Sheet1.Cells(113, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & ITRBusinessDetailsTable.Rows(I)("SrNo").ToString() & "").ToString())
                    ElseIf ITRBusinessDetailsTable.Rows(I)("BusOrProfNature") = "Specified Business" Then
                        sprSchBP_Sheet1.Cells(117, 5).Text = Val(sprSchBP_Sheet1.Cells(117, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & ITRBusinessDetailsTable.Rows(I)("SrNo").ToString() & "").ToString())
                        sprSchBP_Sheet1.Cells(118, 5).Text = Val(sprSchBP_Sheet1.Cells(118, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & ITRBusinessDetailsTable.Rows(I)("SrNo").ToString() & "").ToString())
                    End If
                Next
            Else
            End If
        End If
        ' This step runs whether or not business rows exist. The first salary/interest row gives
        ' SalaryAllowable and SalaryToPartners, and its InterestDisallowable text becomes the
        ' starting value of other-information cell (61,4).
        If dtInterestSalaryDetails.Rows.Count > 0 Then
            SalaryAllowable = SalaryAllowable + Val(dtInterestSalaryDetails.Rows(0)("SalaryAllowable").ToString())
            TotalSalaryToPartners = TotalSalaryToPartners + Val(dtInterestSalaryDetails.Rows(0)("SalaryToPartners").ToString())
            sprOI_Sheet1.Cells(61, 4).Value = dtInterestSalaryDetails.Rows(0)("InterestDisallowable").ToString()
        End If
        ' The excess of partner salary over the allowable amount replaces whatever (51,5) received
        ' from the add/less pass, and is added to (61,4). Salary 500000 with 420000 allowable puts
        ' 80000 in both; with no salary row, (51,5) becomes 0.
        sprSchBP_Sheet1.Cells(51, 5).Value = TotalSalaryToPartners - SalaryAllowable
        sprOI_Sheet1.Cells(61, 4).Value = Val(sprOI_Sheet1.Cells(61, 4).Value) + TotalSalaryToPartners - SalaryAllowable
        ' The BP change handler is called directly with Nothing for sender and arguments, so it
        ' must not rely on them. It runs after the BP inputs are in place and before the
        ' section-wise additions below.
        sprSchBP_Change(Nothing, Nothing)

        ' Section 37 rows add their Amount to other-information cells (43,4) to (51,4) by exact
        ' description, and unmatched descriptions are dropped. Sections 36, 40, 40A and both 43B
        ' groups below follow the same add-on pattern, so each cell sums every matching row.
        Dim Rows_Business() As DataRow = dtBusinessAdjustment.Select("SectionName = '37'", "")
        For Each drBusiness As DataRow In Rows_Business
            Select Case drBusiness("Description").ToString()
                Case "Expenditure of capital nature"
                    sprOI_Sheet1.Cells(43, 4).Value = Val(sprOI_Sheet1.Cells(43, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Expenditure of personal nature"
                    sprOI_Sheet1.Cells(44, 4).Value = Val(sprOI_Sheet1.Cells(44, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession"
                    sprOI_Sheet1.Cells(45, 4).Value = Val(sprOI_Sheet1.Cells(45, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Expenditure on advertisement in any souvenir etc. published by political party"
                    sprOI_Sheet1.Cells(46, 4).Value = Val(sprOI_Sheet1.Cells(46, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Expenditure by way of penalty or fine"
                    sprOI_Sheet1.Cells(47, 4).Value = Val(sprOI_Sheet1.Cells(47, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Any other penalty or fine"
                    sprOI_Sheet1.Cells(48, 4).Value = Val(sprOI_Sheet1.Cells(48, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Expenditure incurred for any purpose which is an offence or which is provibited by law"
                    sprOI_Sheet1.Cells(49, 4).Value = Val(sprOI_Sheet1.Cells(49, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Amount of any liability of a contingent nature"
                    sprOI_Sheet1.Cells(50, 4).Value = Val(sprOI_Sheet1.Cells(50, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Any other amount not allowable u/s 37"
                    sprOI_Sheet1.Cells(51, 4).Value = Val(sprOI_Sheet1.Cells(51, 4).Value) + Val(drBusiness("Amount").ToString())
            End Select
        Next
        Dim drDeemedExpence As DataRow()
        Dim Rows36 As DataRow
        ' Section 36 rows map to cells (18,4) to (35,4). Unlike the other sections, any unlisted
        ' description goes to the catch-all cell (36,4).
        drDeemedExpence = dtBusinessAdjustment.Select("SectionName = '36'", "")
        For Each Rows36 In drDeemedExpence
            Select Case Rows36("Description").ToString()
                Case "Premium paid for insurance against risk of damage or destruction of stocks or store"
                    sprOI_Sheet1.Cells(18, 4).Value = Val(sprOI_Sheet1.Cells(18, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Premium paid for insurance on the health of employees"
                    sprOI_Sheet1.Cells(19, 4).Value = Val(sprOI_Sheet1.Cells(19, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend"
                    sprOI_Sheet1.Cells(20, 4).Value = Val(sprOI_Sheet1.Cells(20, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Any amount of interest paid in respect of borrowed capital"
                    sprOI_Sheet1.Cells(21, 4).Value = Val(sprOI_Sheet1.Cells(21, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Amount of discount on zero coupon bond"
                    sprOI_Sheet1.Cells(22, 4).Value = Val(sprOI_Sheet1.Cells(22, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Amount of contributions to a reconginsed providend fund"
                    sprOI_Sheet1.Cells(23, 4).Value = Val(sprOI_Sheet1.Cells(23, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Amount of contributions to an approved superannuation fund"
                    sprOI_Sheet1.Cells(24, 4).Value = Val(sprOI_Sheet1.Cells(24, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Amount of contribution to a pension scheme referred to in section 80CCD"
                    sprOI_Sheet1.Cells(25, 4).Value = Val(sprOI_Sheet1.Cells(25, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Amount of contributions to an approved graduity"
                    sprOI_Sheet1.Cells(26, 4).Value = Val(sprOI_Sheet1.Cells(26, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Amount of contributions to any other fund"
                    sprOI_Sheet1.Cells(27, 4).Value = Val(sprOI_Sheet1.Cells(27, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act"
                    sprOI_Sheet1.Cells(28, 4).Value = Val(sprOI_Sheet1.Cells(28, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Amount of bad & doubtful debts"
                    sprOI_Sheet1.Cells(29, 4).Value = Val(sprOI_Sheet1.Cells(29, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Provision for bad & doubtful debts"
                    sprOI_Sheet1.Cells(30, 4).Value = Val(sprOI_Sheet1.Cells(30, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Amount transfer to any special reserve"
                    sprOI_Sheet1.Cells(31, 4).Value = Val(sprOI_Sheet1.Cells(31, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Expenditure for the purpose of promoting family planning amongst employees"
                    sprOI_Sheet1.Cells(32, 4).Value = Val(sprOI_Sheet1.Cells(32, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income"
                    sprOI_Sheet1.Cells(33, 4).Value = Val(sprOI_Sheet1.Cells(33, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]"
                    sprOI_Sheet1.Cells(34, 4).Value = Val(sprOI_Sheet1.Cells(34, 4).Value) + Val(Rows36("Amount").ToString())
                Case "Expenditure for purchase of sugarcane in excess of the government approved price"
                    sprOI_Sheet1.Cells(35, 4).Value = Val(sprOI_Sheet1.Cells(35, 4).Value) + Val(Rows36("Amount").ToString())
                Case Else
                    sprOI_Sheet1.Cells(36, 4).Value = Val(sprOI_Sheet1.Cells(36, 4).Value) + Val(Rows36("Amount").ToString())
            End Select
        Next
        Dim drDisallowed As DataRow()
        Dim Rows40 As DataRow
        ' Section 40 rows map to cells (54,4) to (62,4). The partner-payment line adds to (61,4),
        ' on top of the disallowable interest and excess salary already placed there.
        drDisallowed = dtBusinessAdjustment.Select("SectionName = '40'", "")
        For Each Rows40 In drDisallowed
            Select Case Rows40("Description").ToString()
                Case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(54, 4).Value = Val(sprOI_Sheet1.Cells(54, 4).Value) + Val(Rows40("Amount").ToString())
                Case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(55, 4).Value = Val(sprOI_Sheet1.Cells(55, 4).Value) + Val(Rows40("Amount").ToString())
                Case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016"
                    sprOI_Sheet1.Cells(56, 4).Value = Val(sprOI_Sheet1.Cells(56, 4).Value) + Val(Rows40("Amount").ToString())
                Case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(57, 4).Value = Val(sprOI_Sheet1.Cells(57, 4).Value) + Val(Rows40("Amount").ToString())
                Case "Amount of tax or rate levied on the basis of profits"
                    sprOI_Sheet1.Cells(58, 4).Value = Val(sprOI_Sheet1.Cells(58, 4).Value) + Val(Rows40("Amount").ToString())
                Case "Amount paid as wealth tax"
                    sprOI_Sheet1.Cells(59, 4).Value = Val(sprOI_Sheet1.Cells(59, 4).Value) + Val(Rows40("Amount").ToString())
                Case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)"
                    sprOI_Sheet1.Cells(60, 4).Value = Val(sprOI_Sheet1.Cells(60, 4).Value) + Val(Rows40("Amount").ToString())
                Case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member"
                    sprOI_Sheet1.Cells(61, 4).Value = Val(sprOI_Sheet1.Cells(61, 4).Value) + Val(Rows40("Amount").ToString())
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(62, 4).Value = Val(sprOI_Sheet1.Cells(62, 4).Value) + Val(Rows40("Amount").ToString())
            End Select
        Next
        Dim drDisallowed40A As DataRow()
        Dim Rows40A As DataRow
        ' Section 40A rows map to cells (66,4) to (70,4), with the same exact-text matching.
        drDisallowed40A = dtBusinessAdjustment.Select("SectionName = '40A'", "")
        For Each Rows40A In drDisallowed40A
            Select Case Rows40A("Description").ToString()
                Case "Amount paid to persons specified in section 40A(2)(b)"
                    sprOI_Sheet1.Cells(66, 4).Value = Val(sprOI_Sheet1.Cells(66, 4).Value) + Val(Rows40A("Amount").ToString())
                Case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft"
                    sprOI_Sheet1.Cells(67, 4).Value = Val(sprOI_Sheet1.Cells(67, 4).Value) + Val(Rows40A("Amount").ToString())
                Case "Provision for payment of gradiuty"
                    sprOI_Sheet1.Cells(68, 4).Value = Val(sprOI_Sheet1.Cells(68, 4).Value) + Val(Rows40A("Amount").ToString())
                Case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution"
                    sprOI_Sheet1.Cells(69, 4).Value = Val(sprOI_Sheet1.Cells(69, 4).Value) + Val(Rows40A("Amount").ToString())
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(70, 4).Value = Val(sprOI_Sheet1.Cells(70, 4).Value) + Val(Rows40A("Amount").ToString())
            End Select
        Next
        Dim drDisallowed43B As DataRow()
        Dim Rows43B As DataRow
        ' Rows under '43B disallowable' map to cells (82,4) to (88,4). The allowable group below
        ' uses largely the same descriptions, so SectionName alone decides which block an amount
        ' lands in.
        drDisallowed43B = dtBusinessAdjustment.Select("SectionName = '43B disallowable'", "")
        For Each Rows43B In drDisallowed43B
            Select Case Rows43B("Description").ToString()
                Case "Any sum in the nature of tax, duty, cess or fee under any law"
                    sprOI_Sheet1.Cells(82, 4).Value = Val(sprOI_Sheet1.Cells(82, 4).Value) + Val(Rows43B("Amount").ToString())
                Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                    sprOI_Sheet1.Cells(83, 4).Value = Val(sprOI_Sheet1.Cells(83, 4).Value) + Val(Rows43B("Amount").ToString())
                Case "Any sum payable to an employee as bonus or commission for services rendered"
                    sprOI_Sheet1.Cells(84, 4).Value = Val(sprOI_Sheet1.Cells(84, 4).Value) + Val(Rows43B("Amount").ToString())
                Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation"
                    sprOI_Sheet1.Cells(85, 4).Value = Val(sprOI_Sheet1.Cells(85, 4).Value) + Val(Rows43B("Amount").ToString())
                Case "Any sum payable as interest on any loan or borrowing from any scheduled bank"
                    sprOI_Sheet1.Cells(86, 4).Value = Val(sprOI_Sheet1.Cells(86, 4).Value) + Val(Rows43B("Amount").ToString())
                Case "Any sum payable towards leave encashment"
                    sprOI_Sheet1.Cells(87, 4).Value = Val(sprOI_Sheet1.Cells(87, 4).Value) + Val(Rows43B("Amount").ToString())
                Case "Any sum payable to the Indian Railways for the use of railway assets"
                    sprOI_Sheet1.Cells(88, 4).Value = Val(sprOI_Sheet1.Cells(88, 4).Value) + Val(Rows43B("Amount").ToString())
            End Select
        Next
        ' Each 10AA adjustment row fills the next sheet row with its description and amount. The
        ' sheet grows only when RowIndex reaches RowCount, so no blank row is kept after the last
        ' one, unlike the activity, ICDS and GST sheets.
        RowIndex = 0
        Dim Rows10AA As DataRow()
        Dim dr10AA As DataRow
        Rows10AA = dtBusinessAdjustment.Select("SectionName = '10AA'", "")
        For Each dr10AA In Rows10AA
            If RowIndex >= sprSch10AA_Sheet1.RowCount Then sprSch10AA_Sheet1.RowCount += 1
            sprSch10AA_Sheet1.Cells(RowIndex, 0).Text = dr10AA("Description").ToString()
            sprSch10AA_Sheet1.Cells(RowIndex, 1).Text = Val(dr10AA("Amount").ToString())
            RowIndex = RowIndex + 1
        Next
        ' Rows_Business is reused for '43B Allowable' rows, mapped to cells (73,4) to (79,4). Each
        ' Case string must equal the stored description exactly; the public financial institution
        ' text here is not identical to the one in the disallowable block.
        Rows_Business = dtBusinessAdjustment.Select("SectionName = '43B Allowable'", "")
        For Each drBusiness As DataRow In Rows_Business
            Select Case drBusiness("Description").ToString()
                Case "Any sum in the nature of tax, duty, cess or fee under any law"
                    sprOI_Sheet1.Cells(73, 4).Value = Val(sprOI_Sheet1.Cells(73, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                    sprOI_Sheet1.Cells(74, 4).Value = Val(sprOI_Sheet1.Cells(74, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Any sum payable to an employee as bonus or commission for services rendered"
                    sprOI_Sheet1.Cells(75, 4).Value = Val(sprOI_Sheet1.Cells(75, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a stste Industrial investment corporation"
                    sprOI_Sheet1.Cells(76, 4).Value = Val(sprOI_Sheet1.Cells(76, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Any sum payable as interest on any loan or borrowing from any scheduled bank"
                    sprOI_Sheet1.Cells(77, 4).Value = Val(sprOI_Sheet1.Cells(77, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Any sum payable towards leave encashment"
                    sprOI_Sheet1.Cells(78, 4).Value = Val(sprOI_Sheet1.Cells(78, 4).Value) + Val(drBusiness("Amount").ToString())
                Case "Any sum payable to the Indian Railways for the use of railway assets"
                    sprOI_Sheet1.Cells(79, 4).Value = Val(sprOI_Sheet1.Cells(79, 4).Value) + Val(drBusiness("Amount").ToString())
            End Select
        Next
        ' The query groups ICDS entries by description, giving one sheet row per distinct ICDSDesc
        ' with its summed amount. dtBusinessAdjustment is reused because the section-wise rows are
        ' no longer needed.
        strsql = "select sum(ICDSAmount) as ICDSAmount,ICDSDesc  from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "' group by ICDSDesc"
        dtBusinessAdjustment.Clear()
        dtBusinessAdjustment = Connect.GetTable(strsql)
        For I = 0 To dtBusinessAdjustment.Rows.Count - 1
            If I >= sprSchICDS_Sheet1.RowCount - 1 Then sprSchICDS_Sheet1.RowCount += 1
            sprSchICDS_Sheet1.Cells(I, 0).Text = dtBusinessAdjustment.Rows(I)("ICDSDesc").ToString()
            sprSchICDS_Sheet1.Cells(I, 1).Text = dtBusinessAdjustment.Rows(I)("ICDSAmount").ToString()
        Next
        ' GST amounts are summed per GSTIN, one sheet row per number, with the amount passed
        ' through Val.
        strsql = "select GSTINNo,sum(GSTAmt) as GSTAmt from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "' group by GSTINNo"
        dtBusinessAdjustment = New DataTable
        dtBusinessAdjustment.Clear()
        dtBusinessAdjustment = Connect.GetTable(strsql)
        For I = 0 To dtBusinessAdjustment.Rows.Count - 1
            If I >= sprGST_Sheet1.RowCount - 1 Then sprGST_Sheet1.RowCount += 1
            sprGST_Sheet1.Cells(I, 0).Text = dtBusinessAdjustment.Rows(I)("GSTINNo").ToString()
            sprGST_Sheet1.Cells(I, 1).Text = Val(dtBusinessAdjustment.Rows(I)("GSTAmt").ToString())
        Next
        ' The change handlers are run once all inputs are written, with ICDS and other information
        ' before the final BP refresh. The 10AA handler gets a ChangeEventArgs built for row 0,
        ' column 0 of a new SpreadView over sprSch10AA, instead of Nothing.
        sprSchICDS_Change(Nothing, Nothing)
        sprSchICDS_Change(Nothing, Nothing)
        sprOI_Change(Nothing, Nothing)
        sprSchBP_Change(Nothing, Nothing)
        sprSch10AA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))
    End Sub

End Class
