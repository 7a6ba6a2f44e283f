' Reads an assessee's business and profession records for the assessment year held in TPITRMod1
' and writes them into two FarPoint sheets: one lists each business activity, and the other holds
' schedule amounts in column 4 at fixed row numbers. FillScheduleBP builds every query from
' TPITRMod1.intAssesseeNo and TPITRMod1.strAY. It chooses a SQL Server or MySQL form of each
' aggregate from TPITRMod1.blnIsMySql and reads results through Connect.GetTable and
' Connect.Getsqlvalue. Several schedule cells add onto whatever they already hold, so those cells
' are expected to be empty before the routine runs. After all cells are written it calls
' sprSchBP_Change directly, and a runtime error is logged through ClsError, leaving any cells
' already written in place.
Imports System.Data.OleDb
Imports System
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports ElvaTec

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to "Yes" when the assessee has at least one business row for the year, and to "No"
    ''' otherwise.
    ''' </summary>
    Friend WithEvents cboOA As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Activity list: column 0 holds the business code, column 1 the name and column 2 the nature,
    ''' one sheet row per database row in query order.
    ''' </summary>
    Friend WithEvents sprBusinessActivity_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Schedule sheet; this routine reads and writes only column 4, addressing each item by a fixed
    ''' row index.
    ''' </summary>
    Friend WithEvents sprSchBP_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Order matters here: the speculation and specified totals read first decide how row 1 is
    ''' filled, and near the end they also decide whether add/less items are split per business or
    ''' summed in a single query.
    ''' </summary>
    Private Sub FillScheduleBP()
        ' Any failure jumps to FillError, which logs the error and leaves through NormalExit
        ' without undoing cells already written.
        On Error GoTo FillError

        Dim dt As New DataTable
        Dim dt1 As DataTable
        Dim dblTotal As Double, dblIncome As Double
        Dim dblNetAmt As Double, dblNetAmt2 As Double, dblNetAmt3 As Double
        Dim dblPresumptiveIncome As Double
        Dim lngBusSrNo As Integer
        Dim dblBusSection As Double
        Dim bln44ADAppl As Boolean
        Dim strBusFlag As String
        Dim dbl44AEQty As Double, dbl44AEAddLess As Double
        Dim dblTotalIncome As Double
        Dim dblDeemedProfIncome As Double
        Dim lngExpenseNoProfitHead As Double
        Dim dblDeductionCapSection As Double, dblTotalDeductionCapSection As Double
        Dim intCounter As Integer
        Dim strPANNo As String

        'Business or Profession

        lngBusSrNo = 0

        ' These are all business rows for the assessee and year; this table drives both the
        ' activity list and the per-business loops below, and each row's SrNo keys the child
        ' tables.
        TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' "

        dt = Connect.GetTable(TPITRMod1.strsql)

        ' With no rows, only cboOA changes inside this branch; the row 32 copy and the
        ' change-handler call at the end still run.
        If dt.Rows.Count > 0 Then
            cboOA.Text = "Yes"
            For lngBusSrNo = 0 To dt.Rows.Count - 1
                ' Grows the activity sheet one row at a time, only when the data outnumbers the
                ' existing rows; extra rows already on the sheet are left untouched.
                If lngBusSrNo >= Me.sprBusinessActivity_Sheet1.RowCount Then
                    Me.sprBusinessActivity_Sheet1.RowCount += 1
                End If
                Me.sprBusinessActivity_Sheet1.Cells(lngBusSrNo, 0).Text = dt.Rows(lngBusSrNo).Item("BusinessCode").ToString
                ' Pads short codes with a single leading zero: "123" becomes "0123", but "12"
                ' becomes only "012", because one zero is added whatever the length.
                If Len(Me.sprBusinessActivity_Sheet1.Cells(lngBusSrNo, 0).Text) <= 3 Then
                    Me.sprBusinessActivity_Sheet1.Cells(lngBusSrNo, 0).Text = "0" & Me.sprBusinessActivity_Sheet1.Cells(lngBusSrNo, 0).Text
                End If
                Me.sprBusinessActivity_Sheet1.Cells(lngBusSrNo, 1).Text = dt.Rows(lngBusSrNo).Item("BusinessName").ToString
                Me.sprBusinessActivity_Sheet1.Cells(lngBusSrNo, 2).Text = dt.Rows(lngBusSrNo).Item("BusinessNature").ToString
            Next

            ' The SQL Server branch converts to int before summing, so each row's fractional part
            ' is dropped; MySQL sums the column as stored. The same pattern repeats for every
            ' aggregate below.
            If TPITRMod1.blnIsMySql = False Then
                TPITRMod1.strsql = "SELECT sum(convert(int,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "'"
            Else
                TPITRMod1.strsql = "SELECT sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "'"
            End If

            ' Val turns empty or non-numeric text into 0, so a year without firm rows writes 0.
            dblTotal = Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)

            ' Row 20 receives the total salary and interest from firms; nothing later in this
            ' routine reads it back.
            Me.sprSchBP_Sheet1.Cells(20, 4).Text = dblTotal

            Dim dblSpecification As Double
            Dim dblSpecified As Double
            Dim blnCheck As Boolean

            dblDeemedProfIncome = 0

            ' Totals the net profit of rows whose nature is exactly 'Speculation Business'; the
            ' next query does the same for 'Specified Business'. Both totals are kept for later
            ' decisions.
            If TPITRMod1.blnIsMySql = False Then
                TPITRMod1.strsql = "SELECT sum(convert(int,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND BusOrProfNature='Speculation Business'"
            Else
                TPITRMod1.strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND BusOrProfNature='Speculation Business'"
            End If

            dblSpecification = Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)

            If TPITRMod1.blnIsMySql = False Then
                TPITRMod1.strsql = "SELECT sum(convert(int,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND BusOrProfNature='Specified Business'"
            Else
                TPITRMod1.strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND BusOrProfNature='Specified Business'"
            End If

            dblSpecified = Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)

            ' The prompt appears only when at least one of the two totals is nonzero. A mix of
            ' profit and loss that sums to zero, such as 5000 and -5000, skips it.
            If dblSpecification <> 0 Or dblSpecified <> 0 Then
                ' Yes means the P&L figure already contains these businesses. Row 1 gets the full
                ' total, rows 2 and 3 show the two parts, and rows 34 and 39 copy them. For
                ' example, a total of 300000 with speculation 20000 and specified 30000 gives rows
                ' 1/2/3 = 300000/20000/30000 and rows 34/39 = 20000/30000.
                If MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If TPITRMod1.blnIsMySql = False Then
                        TPITRMod1.strsql = "SELECT sum(convert(int,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "'"
                    Else
                        TPITRMod1.strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "'"
                    End If
                    Me.sprSchBP_Sheet1.Cells(1, 4).Text = Connect.Getsqlvalue(TPITRMod1.strsql, Nothing)
                    Me.sprSchBP_Sheet1.Cells(2, 4).Text = dblSpecification
                    Me.sprSchBP_Sheet1.Cells(3, 4).Text = dblSpecified

                    Me.sprSchBP_Sheet1.Cells(34, 4).Text = Me.sprSchBP_Sheet1.Cells(2, 4).Text
                    Me.sprSchBP_Sheet1.Cells(39, 4).Text = Me.sprSchBP_Sheet1.Cells(3, 4).Text
                    blnCheck = True
                Else
                    ' No means row 1 holds only the other businesses (300000 minus 50000 = 250000
                    ' in the example above). Rows 34 and 39 still receive the speculation and
                    ' specified totals directly.
                    If TPITRMod1.blnIsMySql = False Then
                        TPITRMod1.strsql = "SELECT sum(convert(int,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND BusOrProfNature Not In('Speculation Business','Specified Business') "
                    Else
                        TPITRMod1.strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND BusOrProfNature Not In('Speculation Business','Specified Business') "
                    End If
                    Me.sprSchBP_Sheet1.Cells(1, 4).Text = Connect.Getsqlvalue(TPITRMod1.strsql, Nothing)

                    Me.sprSchBP_Sheet1.Cells(34, 4).Text = dblSpecification
                    Me.sprSchBP_Sheet1.Cells(39, 4).Text = dblSpecified
                    blnCheck = False
                End If
            Else
                ' With no speculation or specified amounts, row 1 is simply the total across every
                ' business.
                If TPITRMod1.blnIsMySql = False Then
                    TPITRMod1.strsql = "SELECT sum(convert(int,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "'"
                Else
                    TPITRMod1.strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "'"
                End If
                Me.sprSchBP_Sheet1.Cells(1, 4).Text = Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)
                blnCheck = False
            End If

            dblDeemedProfIncome = Val(Me.sprSchBP_Sheet1.Cells(1, 4).Value)

            ' This second pass covers only normal businesses. Each one's adjusted profit is
            ' compared with its presumptive-section figure, and the larger of the two goes into
            ' rows 27 to 29.
            For lngBusSrNo = 0 To dt.Rows.Count - 1

                If dt.Rows(lngBusSrNo).Item("BusOrProfNature").ToString <> "Speculation Business" And dt.Rows(lngBusSrNo).Item("BusOrProfNature").ToString <> "Specified Business" Then

                    '--- Fill Income of above section in the schedule of Profession or Business in Normal Nature

                    Dim blnVal As Boolean

                    ' Reset for each business so that a row whose Business text matches neither
                    ' case cannot reuse the previous row's amount.
                    dblBusSection = 0

                    ' Matching uses only the first four characters, so "44AD Details" and "44ADA
                    ' Details" both take the 44AD case. The full text is used later to choose
                    ' between row 27 and row 28.
                    Select Case VB.Left(dt.Rows(lngBusSrNo).Item("Business").ToString, 4)
                        Case "44AD"
                            ' The nature only decides which table and column supply the section
                            ' amount; 'Civil Construction (Contractor)' and any unlisted nature
                            ' both read DeemedProfit.
                            strBusFlag = dt.Rows(lngBusSrNo).Item("BusOrProfNature").ToString.Trim
                            Select Case strBusFlag
                                Case "Civil Construction (Contractor)"
                                    TPITRMod1.strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND BussSrNo = " & dt.Rows(lngBusSrNo).Item("SrNo").ToString
                                Case "LIC Agent"
                                    TPITRMod1.strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " And AY = '" & TPITRMod1.strAY & "' And BussSrNo = " & dt.Rows(lngBusSrNo).Item("SrNo").ToString
                                Case "Agents of Govt. Bonds & Securities"
                                    TPITRMod1.strsql = "SELECT GovtAgentIncome FROM BookAccountDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND BussSrNo = " & dt.Rows(lngBusSrNo).Item("SrNo").ToString
                                Case Else
                                    TPITRMod1.strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND BussSrNo = " & dt.Rows(lngBusSrNo).Item("SrNo").ToString
                            End Select

                            dblBusSection = Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)
                            blnVal = True
                        ' Sums the 44AE income over all goods-carriage rows for this business.
                        Case "44AE"

                            If TPITRMod1.blnIsMySql = False Then
                                TPITRMod1.strsql = "SELECT sum(convert(int,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND BussSrNo = " & dt.Rows(lngBusSrNo).Item("SrNo").ToString
                            Else
                                TPITRMod1.strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND BussSrNo = " & dt.Rows(lngBusSrNo).Item("SrNo").ToString
                            End If

                            dblBusSection = Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)
                            blnVal = True
                    End Select

                    ' A business whose Business text starts with neither prefix is skipped and
                    ' adds nothing to row 4.
                    If blnVal = True Then

                        '----- Fill AddLess added to Respective Section -----

                        Dim dblAddLessAdd As Double
                        Dim dblAddLessLess As Double
                        Dim dblNetProfitLoss As Double
                        Dim dblFinalAmount As Double

                        dblAddLessAdd = 0

                        ' A null net profit counts as 0. IIf evaluates both branches, and the
                        ' string result is converted to Double on assignment.
                        dblNetProfitLoss = IIf(IsDBNull(dt.Rows(lngBusSrNo).Item("NetProfitLoss")), 0, dt.Rows(lngBusSrNo).Item("NetProfitLoss").ToString)

                        ' Additions and deductions are summed separately for this business's SrNo,
                        ' and each becomes 0 when the business has no entries.
                        TPITRMod1.strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND  AddLessType='Add' AND BussSrNo = " & dt.Rows(lngBusSrNo).Item("SrNo").ToString

                        dblAddLessAdd = Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)

                        TPITRMod1.strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND  AddLessType='Less' AND BussSrNo = " & dt.Rows(lngBusSrNo).Item("SrNo").ToString

                        dblAddLessLess = Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)

                        ' From here on, dblAddLessAdd holds this business's net adjustment, that
                        ' is, its additions minus its deductions.
                        dblAddLessAdd = dblAddLessAdd - dblAddLessLess

                        ' Compares adjusted profit with the section amount. For example, net
                        ' 100000 with add 5000 and less 2000 gives 103000. Against a section
                        ' amount of 80000, 103000 is added to the row; against 120000, 120000 is
                        ' added instead.
                        If dblNetProfitLoss + dblAddLessAdd >= dblBusSection Then
                            ' The running total for row 4 takes the adjusted profit in both
                            ' branches, whichever figure goes into rows 27 to 29.
                            dblDeductionCapSection = dblDeductionCapSection + dblNetProfitLoss + dblAddLessAdd
                            ' This is an exact text match. A Business value such as "44AD" without
                            ' " Details" passes the prefix test but updates none of rows 27 to 29,
                            ' though it still adds to the row 4 total.
                            Select Case dt.Rows(lngBusSrNo).Item("Business").ToString
                                Case "44AD Details"
                                    Me.sprSchBP_Sheet1.Cells(27, 4).Text = Val(Me.sprSchBP_Sheet1.Cells(27, 4).Value) + (dblNetProfitLoss + dblAddLessAdd)
                                Case "44ADA Details"
                                    Me.sprSchBP_Sheet1.Cells(28, 4).Text = Val(Me.sprSchBP_Sheet1.Cells(28, 4).Value) + (dblNetProfitLoss + dblAddLessAdd)
                                Case "44AE Details"
                                    Me.sprSchBP_Sheet1.Cells(29, 4).Text = Val(Me.sprSchBP_Sheet1.Cells(29, 4).Value) + (dblNetProfitLoss + dblAddLessAdd)
                            End Select
                        Else
                            Select Case dt.Rows(lngBusSrNo).Item("Business").ToString
                                Case "44AD Details"
                                    Me.sprSchBP_Sheet1.Cells(27, 4).Text = Val(Me.sprSchBP_Sheet1.Cells(27, 4).Value) + dblBusSection
                                Case "44ADA Details"
                                    Me.sprSchBP_Sheet1.Cells(28, 4).Text = Val(Me.sprSchBP_Sheet1.Cells(28, 4).Value) + dblBusSection
                                Case "44AE Details"
                                    Me.sprSchBP_Sheet1.Cells(29, 4).Text = Val(Me.sprSchBP_Sheet1.Cells(29, 4).Value) + dblBusSection
                            End Select
                            dblDeductionCapSection += dblNetProfitLoss + dblAddLessAdd
                        End If
                    End If

                    ' blnVal is declared inside the loop without an initializer, and VB keeps such
                    ' a variable's value across iterations. This reset stops a later unmatched
                    ' business from being treated as matched.
                    blnVal = False

                End If
            Next

            ' A negative total is floored to 0: -15000 writes 0, while 40000 writes 40000.
            Me.sprSchBP_Sheet1.Cells(4, 4).Text = IIf(dblDeductionCapSection < 0, 0, dblDeductionCapSection)

            'Added other items of Addition add less and deduction Capital Gain.

            dt1 = New DataTable

            ' Returns one row per add/less entry across all businesses, and each description is
            ' then sent to the schedule row it belongs to.
            TPITRMod1.strsql = "SELECT AddLessDesc,AddLessType FROM BussAddLess WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "'"

            dt1 = Connect.GetTable(TPITRMod1.strsql)

            ' Rows 19 and 23 are overwritten only when at least one add/less entry exists;
            ' otherwise they keep their earlier values.
            If dt1.Rows.Count > 0 Then
                dblTotalIncome = 0
                dblTotalDeductionCapSection = 0
                For intCounter = 0 To dt1.Rows.Count - 1

                    ' Matching uses trimmed text, which must equal these literals exactly,
                    ' including spacing and case.
                    Select Case dt1.Rows(intCounter).Item("AddLessDesc").ToString.Trim
                        Case "Exempt Income included  in P & L A/c"

                            ' Rows 6, 7 and 8 split the exempt amounts into firm shares, AOP/BOI
                            ' shares and everything else. Because these are plain assignments,
                            ' repeats of this description write the same values again.
                            TPITRMod1.strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND SectionName = 'PL Exempt' AND Description = 'Shares of income from firm(s)'"

                            Me.sprSchBP_Sheet1.Cells(6, 4).Text = Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)

                            TPITRMod1.strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND SectionName = 'PL Exempt' AND Description = 'Shares of income from AOP/BOI'"

                            Me.sprSchBP_Sheet1.Cells(7, 4).Text = Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)

                            TPITRMod1.strsql = "SELECT sum(Amount) FROM BussAdjDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')"

                            Me.sprSchBP_Sheet1.Cells(8, 4).Text = Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)

                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            TPITRMod1.strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND SectionName = 'Expence Other Heads Income'"
                            Me.sprSchBP_Sheet1.Cells(11, 4).Text = Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)
                        ' These three descriptions are left out of both the row 19 total and the
                        ' row 23 total.
                        Case "Expenses debited to P & L A/c related to exempt income"
                            Continue For
                        Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"
                            Continue For
                        Case "Deduction allowable u/s 32(1)(iii)"
                            Continue For
                        ' Any other description adds to the income total (row 19) when its type is
                        ' Add, or to the deduction total (row 23) when it is Less; other type
                        ' values are ignored. Apostrophes are doubled so that descriptions
                        ' containing them still form a valid SQL literal.
                        Case Else
                            If dt1.Rows(intCounter).Item("AddLessType").ToString = "Add" Then
                                TPITRMod1.strsql = "SELECT AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND AddLessDesc = '" & dt1.Rows(intCounter).Item("AddLessDesc").ToString.Trim.Replace("'", "''") & "' AND AddLessType = 'Add'"
                                dblTotalIncome += Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)
                            ElseIf dt1.Rows(intCounter).Item("AddLessType").ToString = "Less" Then
                                TPITRMod1.strsql = "SELECT AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND AddLessDesc = '" & dt1.Rows(intCounter).Item("AddLessDesc").ToString.Trim.Replace("'", "''") & "' AND AddLessType = 'Less'"
                                dblTotalDeductionCapSection += Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)
                            End If
                    End Select
                Next

                ' Now other income is in row 19 and Deduction in Chapter VI-A is row 23 in exel.
                Me.sprSchBP_Sheet1.Cells(19, 4).Text = dblTotalIncome
                Me.sprSchBP_Sheet1.Cells(23, 4).Text = dblTotalDeductionCapSection

            End If

            ' This is the same condition as the earlier prompt. When speculation or specified
            ' amounts exist, the section 28 to 44DA items are routed per business; otherwise one
            ' query sums them across all businesses into row 19.
            If dblSpecification <> 0 Or dblSpecified <> 0 Then
                For intCounter = 0 To dt.Rows.Count - 1
                    ' Speculation businesses add into rows 35 and 36, and specified businesses
                    ' into rows 40, 41 and 43, the last taking the section 35AD deduction. Every
                    ' other business adds its addition item to row 19.
                    If dt.Rows(intCounter).Item("BusOrProfNature") = "Speculation Business" Then
                        TPITRMod1.strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dt.Rows(intCounter).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(35, 4).Text = Val(sprSchBP_Sheet1.Cells(35, 4).Value) + Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)
                        TPITRMod1.strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dt.Rows(intCounter).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(36, 4).Text = Val(sprSchBP_Sheet1.Cells(36, 4).Value) + Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)
                    ElseIf dt.Rows(intCounter).Item("BusOrProfNature") = "Specified Business" Then
                        TPITRMod1.strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dt.Rows(intCounter).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(40, 4).Text = Val(sprSchBP_Sheet1.Cells(40, 4).Value) + Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)
                        TPITRMod1.strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dt.Rows(intCounter).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(41, 4).Text = Val(sprSchBP_Sheet1.Cells(41, 4).Value) + Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)
                        TPITRMod1.strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " & dt.Rows(intCounter).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(43, 4).Text = Val(sprSchBP_Sheet1.Cells(43, 4).Value) + Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)
                    Else
                        TPITRMod1.strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dt.Rows(intCounter).Item("SrNo").ToString
                        ' Adds onto the value already written to row 19 earlier in this routine
                        ' instead of replacing it.
                        sprSchBP_Sheet1.Cells(19, 4).Text = Val(sprSchBP_Sheet1.Cells(19, 4).Value) + Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)
                    End If
                Next
            Else
                ' Sums the addition item across all of the assessee's businesses in one query.
                TPITRMod1.strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA'"
                Me.sprSchBP_Sheet1.Cells(19, 4).Text = Val(sprSchBP_Sheet1.Cells(19, 4).Value) + Val(Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString)
            End If
        Else
            ' Nothing else in the schedule is filled when the assessee has no business rows.
            cboOA.Text = "No"

        End If

        ' Runs in both branches: row 32 takes row 31's numeric value, or 0 if that cell is empty
        ' or non-numeric.
        sprSchBP_Sheet1.Cells(32, 4).Value = Val(sprSchBP_Sheet1.Cells(31, 4).Value)

        ' Calls the schedule sheet's change handler directly, with no sender or event arguments,
        ' after every cell above has been written, so the handler sees the final values.
        sprSchBP_Change(Nothing, Nothing)

NormalExit:
        Exit Sub

' Logs the error with the form and routine name, reports it, then resumes at NormalExit so the
' error does not reach the caller.
FillError:
        ClsError.LogError("frmITR7 - FillScheduleBP")
        ClsError.ReportErrors()
        Resume NormalExit

    End Sub


End Class
