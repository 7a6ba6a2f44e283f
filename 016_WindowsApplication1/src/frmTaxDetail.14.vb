' Picks a suggested income-tax return form for the assessee shown on this form and writes it to
' cboReturn, sometimes with a tooltip giving the reason. ITRApplicability reads the assessee's
' business rows from BusinessProfessionDetails, brought-forward losses from BfLosses and
' house-property rows from HPStandard. It combines these with the shared tables dtAssessee,
' dtIncomeHead and dtOption, the status strAssesseeStatus, the year strAY and the income text
' boxes. It branches first on the assessee status and then, for individuals and HUFs, on the
' assessment year, so the same facts map to different form names in different years. It calls
' ITR1Applicability and afterwards reads blnITR1NotApplicable and strITRtoolTip, and blnIsMySql
' chooses between the SQL Server and MySQL connections for its direct queries.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports Excel = Microsoft.Office.Interop.Excel

Imports System.Math
Imports WindowsApplication1.BriteRexMain
Imports System.IO

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''***** True When Audited Return
    ''' <summary>
    ''' Sets cboReturn.Text to the suggested return form for strAssesseeStatus and strAY. Many rules
    ''' leave with Exit Sub as soon as one matches, so the order of the checks decides the result.
    ''' Later assignments overwrite earlier ones only when no rule has exited.
    ''' </summary>
    Private Sub ITRApplicability()

        ' A runtime error in any check or query jumps to ErrHand, which logs and reports it and
        ' then leaves the routine. cboReturn keeps whatever value was assigned before the failure.
        On Error GoTo ErrHand

        Dim strNature As String = ""
        Dim blnFirm As Boolean = False
        Dim blnProprieter As Boolean = False
        ' The flag is reset on every call so a value left by an earlier run does not carry into
        ' this one. It is read again after each ITR1Applicability call further down.
        blnITR1NotApplicable = False
        Dim i As Integer
        Dim dtBusDetail As New DataTable
        ' The table holds one row per business or profession entry for this assessee and year. Its
        ' BookOfAccount, BusOrProfNature and Business columns drive the firm and individual rules.
        ' When it is empty, individuals and HUFs go to the income-head and loss checks instead.
        StrSql = "Select BookOfAccount,BusOrProfNature,Business from BusinessProfessionDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtBusDetail = Connect.GetTable(StrSql)
        ' Held as Long although Val returns Double, so a fractional loss sum is rounded on
        ' assignment: 0.4 becomes 0 and counts as no loss. Both totals are only ever compared with
        ' zero.
        Dim intBussLoss As Long
        Dim intOtherLoss As Long

        ' The status picks the family of forms. Only Firm, Individual and HUF use the data read
        ' above, every other listed status maps straight to one form, and an unlisted status
        ' leaves cboReturn unchanged.
        Select Case strAssesseeStatus

            Case "Firm"
                ' Assessment years are compared as strings. In the fixed YYYY-YY layout the first
                ' differing characters are year digits, so "2019-20" >= "2016-17" holds because
                ' '9' sorts after '6'.
                If strAY >= "2016-17" Then
                    ' If the DefaultITR5 option is stored as the text True, the form is forced to
                    ' ITR-5. The Length test stops the (0) lookup from failing when the key is
                    ' missing. Exit Select leaves the status Select, which is the last statement
                    ' before ExitHandler, so nothing else runs.
                    If dtOption.Select("KeyName = 'DefaultITR5'").Length > 0 Then
                        If dtOption.Select("KeyName = 'DefaultITR5'")(0)("KeyValue") = "True" Then
                            cboReturn.Text = "ITR-5"
                            Exit Select
                        End If
                    End If
                    ''' If Firm is not maintaining books of accounts then ITR-4 Else ITR-5.
                    If dtBusDetail.Rows.Count > 0 Then
                        ' The first row whose books are not Not-Maintained settles ITR-5 and
                        ' leaves. Earlier Not-Maintained rows only set ITR-4 (ITR-4s before
                        ' 2017-18) provisionally, so ITR-4 stands only when every row is
                        ' Not-Maintained. Example: rows Not-Maintained then Maintained
                        ' (Not-Audited) give ITR-4 on the first pass and ITR-5 on the second.
                        For i = 0 To dtBusDetail.Rows.Count - 1
                            If dtBusDetail.Rows(i).Item("BookOfAccount").ToString <> "Not-Maintained" Then
                                cboReturn.Text = "ITR-5"
                                Exit Sub
                            Else
                                If strAY >= "2017-18" Then
                                    cboReturn.Text = "ITR-4"
                                Else
                                    cboReturn.Text = "ITR-4s"
                                End If

                            End If
                        Next
                    Else
                        ' A firm with no business rows gets ITR-5, the same as a firm for a year
                        ' before 2016-17.
                        cboReturn.Text = "ITR-5"
                    End If
                Else
                    cboReturn.Text = "ITR-5"
                End If

            ' These statuses take ITR-5 without looking at any data.
            Case "Professional Firm", "Unregistered Firm", "Private Discretionary Trust", "AOP", "BOI", "Artificial Juridical Person", "Co-operative Society", "Co-operative Bank", "Society Regd under Societies Regd Act", "Limited Liability Firm", "Local Authority"
                cboReturn.Text = "ITR-5"

            ' Company statuses take ITR-6 without looking at any data.
            Case "Private Company", "Public Company", "Foreign Company"
                cboReturn.Text = "ITR-6"

            ' Trust statuses listed here take ITR-7 without looking at any data.
            Case "AOP(Trust)", "Trust/Institution Regd u/s 12A"
                cboReturn.Text = "ITR-7"

            Case "Individual", "HUF"

                Select Case strAY
                    ' Strings compare as for firms. 2018-19 and later years in the same layout
                    ' take this arm, "2017-18" has its own arm, and every other value falls to
                    ' Case Else.
                    Case Is >= "2018-19"
                        '''  Is statement of audit under 44AB is submitted
                        If blnAuditedReturn = True Then      ''' True When Audited Return
                            cboReturn.Text = "ITR-3"
                            Exit Sub
                        Else
                            ' Everything down to the Else applies only when business rows exist.
                            ' With no rows, only the status-specific ITR-1/ITR-2 choice in the
                            ' Else part runs.
                            If dtBusDetail.Rows.Count > 0 Then
                                ''If Total Income of an individual assesse is more than 50 Lakhs. ITR-3 Applicable.
                                If strAY >= "2019-20" And Val(txtIncome.Text) > 5000001 Then
                                    cboReturn.Text = "ITR-3"
                                    strITRtoolTip = strITRtoolTip + ". Income more than 50 Lakhs" + vbNewLine
                                    Exit Sub
                                End If

                                ' Call ITR1/ ITR-1(Sahaj for 2018-19) Applicability Function passing True Parameter To Skip the ITR-2 Function
                                ITR1Applicability(True)

                                'If blnITR1 is not appliable 
                                If blnITR1NotApplicable = True Then
                                    ' The flag is read right after ITR1Applicability(True). If it
                                    ' is now True, the form becomes ITR-3.
                                    cboReturn.Text = "ITR-3"
                                    Exit Sub
                                End If

                                ''If more than one house gives you rental incomes 
                                '' or your house property is co-owned, then you will have to file ITR 2.

                                If dtIncomeHead.Rows.Count > 0 Then
                                    ' An HP value of "1" in the first income-head row is what
                                    ' triggers the property check. Only then are this assessee's
                                    ' HPStandard rows for the year fetched and counted.
                                    If dtIncomeHead.Rows(0)("HP").ToString = "1" Then

                                        ' The year goes in as the @AY parameter, while the
                                        ' assessee number is concatenated into the text. Each
                                        ' returned row counts as one property.
                                        StrSql = "Select AY,IsPropertyCoOwned From HPStandard Where AssesseeNo = " & intAssesseeNo.ToString & " and AY=@AY"

                                        If Not blnIsMySql Then
                                            ' The connection is opened only if it is not already
                                            ' open. It is closed after the reader, whatever its
                                            ' state on entry.
                                            If Not cnTPIT.State = ConnectionState.Open Then
                                                cnTPIT.Open()
                                            End If
                                            Dim cmdSmall As New SqlClient.SqlCommand(StrSql, cnTPIT)
                                            cmdSmall.Parameters.AddWithValue("@AY", strAY)
                                            Dim drSmall As SqlClient.SqlDataReader = cmdSmall.ExecuteReader
                                            Dim irNProperty As Int16 = 0, irNPropCoOwned As Int16 = 0
                                            If drSmall.HasRows Then
                                                While drSmall.Read
                                                    irNProperty = irNProperty + 1
                                                    If drSmall("IsPropertyCoOwned").ToString = "True" Then
                                                        irNPropCoOwned = irNPropCoOwned + 1
                                                    End If
                                                End While
                                            End If
                                            drSmall.Close()
                                            cnTPIT.Close()
                                            ' Two or more property rows, or one row flagged
                                            ' co-owned, give ITR-3. Example: one co-owned property
                                            ' gives counts 1 and 1 and so ITR-3, while one
                                            ' sole-owned property gives 1 and 0 and the checks go
                                            ' on.
                                            If irNProperty >= 2 Or irNPropCoOwned >= 1 Then
                                                cboReturn.Text = "ITR-3"
                                                strITRtoolTip = strITRtoolTip + ". More than 1 HP Income" + vbNewLine

                                                Exit Sub
                                            End If

                                        Else     ''' MySql Code 
                                            ' The same count is made on the MySQL connection. Only
                                            ' a value whose text is exactly True counts as
                                            ' co-owned.
                                            If Not cnTPITMysql.State = ConnectionState.Open Then
                                                cnTPITMysql.Open()
                                            End If
                                            Dim cmdSmall As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                                            cmdSmall.Parameters.AddWithValue("@AY", strAY)
                                            Dim drSmall As MySql.Data.MySqlClient.MySqlDataReader = cmdSmall.ExecuteReader
                                            Dim irNProperty As Int16 = 0, irNPropCoOwned As Int16 = 0
                                            If drSmall.HasRows Then
                                                While drSmall.Read
                                                    irNProperty = irNProperty + 1
                                                    If drSmall("IsPropertyCoOwned").ToString = "True" Then
                                                        irNPropCoOwned = irNPropCoOwned + 1
                                                    End If
                                                End While
                                            End If
                                            drSmall.Close()
                                            cnTPITMysql.Close()
                                            If irNProperty >= 2 Or irNPropCoOwned >= 1 Then
                                                cboReturn.Text = "ITR-3"
                                                strITRtoolTip = strITRtoolTip + ". More than 1 HP Income" + vbNewLine
                                                Exit Sub
                                            End If
                                        End If

                                    End If
                                End If

                                ' The director test does not depend on the row. So with at least
                                ' one row, a director flag of Yes and a year from 2019-20 on, the
                                ' first pass settles ITR-3.
                                For i = 0 To dtBusDetail.Rows.Count - 1
                                    ''   If Individual is a director in a company(Created From the State 2018-19) then ITR-3(Not ITR-2). 
                                    If dtAssessee.Rows(0)("AssDirector").ToString = "Yes" And strAY >= "2019-20" Then
                                        cboReturn.Text = "ITR-3"
                                        ' This assignment replaces strITRtoolTip instead of
                                        ' appending to it, unlike the other reasons above.
                                        strITRtoolTip = ". Director in a company or has invested in unlisted equity shares."
                                        Exit Sub
                                    Else
                                        ''' If individual is maintaining books of accounts and income is computed under Regular Business then ITR-3 Applicable.
                                        If (dtBusDetail.Rows(i).Item("Business").ToString = "44AD Details" Or dtBusDetail.Rows(i).Item("Business").ToString = "44ADA Details" Or dtBusDetail.Rows(i).Item("Business").ToString = "44AE Details") And dtBusDetail.Rows(i).Item("BookOfAccount").ToString = "Not-Maintained" Then
                                            cboReturn.Text = "ITR-4"
                                            blnProprieter = True
                                        Else
                                            cboReturn.Text = "ITR-3"
                                            Exit Sub
                                        End If
                                    End If
                                Next

                                If blnFirm = True Then
                                    cboReturn.Text = "ITR-3"
                                    Exit Sub
                                End If
                                ' Any residential status other than the exact text Resident moves
                                ' an assessee with only presumptive rows to ITR-3.
                                If dtAssessee.Rows(0)("ResidentialStatus").ToString <> "Resident" Then
                                    cboReturn.Text = "ITR-3"
                                    Exit Sub
                                End If

                                ' For presumptive rows only, brought-forward business losses are
                                ' summed over the BfLosses rows with an empty LossAY. A nonzero
                                ' total, agricultural income above 5000 or a CG flag of "1" turns
                                ' ITR-4 into ITR-3. Example: agricultural income of 5000 stays
                                ' ITR-4, and 5001 gives ITR-3.
                                If blnProprieter = True Then
                                    StrSql = "select sum(SpeculationLoss+SpecifiedLoss+BussLoss+DepreciationLoss+BussAllowanceLoss) as BussLoss from BfLosses where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and LossAY='' "
                                    intBussLoss = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)
                                    ' Without an income-head row the CG flag cannot be read, so
                                    ' the ITR-4 already set stands.
                                    If dtIncomeHead.Rows.Count = 0 Then
                                        Exit Sub
                                    Else
                                        If Val(txtAgriIncome.Text) > 5000 Or dtIncomeHead.Rows(0)("CG").ToString = "1" Or intBussLoss <> 0 Then
                                            cboReturn.Text = "ITR-3"
                                            Exit Sub
                                        Else
                                            cboReturn.Text = "ITR-4"
                                        End If
                                    End If
                                End If

                            Else
                                ''' If no data Added in Business Profession screen.
                                Select Case strAssesseeStatus
                                    Case "Individual"
                                        ' With no business rows, ITR1Applicability(False) runs
                                        ' first. ITR-1 is kept only if the flag is still False and
                                        ' the listed non-business brought-forward loss columns sum
                                        ' to zero; otherwise the form is ITR-2.
                                        If blnITR1NotApplicable = False Then     'v2.56 To Skip ITR-2 calculation
                                            '''now calculating ITR-2
                                            '''12-Jan-2017
                                            ITR1Applicability(False)
                                            StrSql = "select sum(HPLoss+RaceHorseLoss+STCG15+STCG30+STCGOther+LTCG10+LTCG20) as TotalOtherLoss from BfLosses where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and LossAY='' "
                                            intOtherLoss = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)
                                            If blnITR1NotApplicable = False And intOtherLoss = 0 Then
                                                cboReturn.Text = "ITR-1"
                                            Else
                                                cboReturn.Text = "ITR-2"
                                            End If
                                        Else
                                            cboReturn.Text = "ITR-2"
                                        End If
                                        ' The accumulated strITRtoolTip is shown on cboReturn for
                                        ' individuals only. HUF gets ITR-2 with no tooltip change.
                                        ToolTip1.SetToolTip(cboReturn, strITRtoolTip)
                                    Case "HUF"

                                        cboReturn.Text = "ITR-2"
                                End Select

                            End If
                        End If
                    Case "2017-18"
                        ' For an audited 2017-18 return, a row whose Business is not Int. And
                        ' Salary gives ITR-3 at once. If every row is Int. And Salary the form is
                        ' ITR-2, and no rows leave cboReturn unchanged. The Exit Sub after the
                        ' loop keeps the loss checks from running.
                        If blnAuditedReturn Then
                            For intRow As Int16 = 0 To dtBusDetail.Rows.Count - 1
                                If dtBusDetail.Rows(intRow).Item("Business").ToString <> "Int. And Salary" Then
                                    cboReturn.Text = "ITR-3"
                                    Exit Sub
                                Else
                                    cboReturn.Text = "ITR-2"
                                End If
                            Next
                            Exit Sub
                        Else

                            ' One query returns both loss totals over the rows with an empty
                            ' LossAY. An aggregate returns a row even when nothing matches; its
                            ' NULL sums read as empty text, so Val gives 0. ExecuteReader here
                            ' relies on cnTPIT or cnTPITMysql already being open, because this arm
                            ' does not open either.
                            StrSql = "select sum(SpeculationLoss+SpecifiedLoss+BussLoss+DepreciationLoss+BussAllowanceLoss) as BussLoss,sum(HPLoss+RaceHorseLoss+STCG15+STCG30+STCGOther+LTCG10+LTCG20) as TotalOtherLoss from BfLosses where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY and LossAY='' "

                            If Not blnIsMySql Then
                                Dim cmdSmall As New SqlClient.SqlCommand(StrSql, cnTPIT)
                                cmdSmall.Parameters.AddWithValue("@AY", strAY)
                                Dim drSmall As SqlClient.SqlDataReader = cmdSmall.ExecuteReader
                                If drSmall.HasRows Then
                                    drSmall.Read()
                                    intBussLoss = Val(drSmall("BussLoss").ToString)
                                    intOtherLoss = Val(drSmall("TotalOtherLoss").ToString)
                                End If
                                drSmall.Close()
                            Else
                                Dim cmdSmallMySql As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                                cmdSmallMySql.Parameters.AddWithValue("@AY", strAY)
                                Dim drSmallMysql As MySql.Data.MySqlClient.MySqlDataReader = cmdSmallMySql.ExecuteReader
                                If drSmallMysql.HasRows Then
                                    drSmallMysql.Read()
                                    intBussLoss = Val(drSmallMysql("BussLoss").ToString)
                                    intOtherLoss = Val(drSmallMysql("TotalOtherLoss").ToString)
                                End If
                                drSmallMysql.Close()
                            End If
                            If dtBusDetail.Rows.Count > 0 Then
                                Dim strMaintainbook As String
                                Dim strProfNature As String
                                Dim strBusiness As String

                                ' Each row is classified in turn. A firm, LLP or AOP/BOI share
                                ' with books Maintained (Not-Audited) sets ITR-2 and blnFirm, and
                                ' other maintained books end with ITR-3. The first Not-Maintained
                                ' firm-type row sets ITR-2 and blnFirm, and an Add/Less or Comm.
                                ' Details row ends with ITR-3. The first other Not-Maintained row
                                ' sets ITR-4 and blnProprieter.
                                For i = 0 To dtBusDetail.Rows.Count - 1
                                    strMaintainbook = dtBusDetail.Rows(i).Item("BookOfAccount").ToString
                                    strProfNature = dtBusDetail.Rows(i).Item("BusOrProfNature").ToString
                                    strBusiness = dtBusDetail.Rows(i).Item("Business").ToString
                                    If strMaintainbook = "Maintained (Not-Audited)" And (strProfNature = "Income from Firm" Or strProfNature = "Income from LLP" Or strProfNature = "Income from AOP/BOI") Then
                                        cboReturn.Text = "ITR-2"
                                        blnFirm = True
                                    Else
                                        ''' If Maintainbook = Yes then ITR-3 Applicaple.  
                                        If strMaintainbook = "Maintained (Not-Audited)" Then
                                            cboReturn.Text = "ITR-3"
                                            Exit Sub
                                        ElseIf strMaintainbook = "Not-Maintained" And (strProfNature = "Income from Firm" Or strProfNature = "Income from LLP" Or strProfNature = "Income from AOP/BOI") And blnFirm = False Then
                                            cboReturn.Text = "ITR-2"
                                            blnFirm = True
                                        Else
                                            If (strBusiness = "Add/Less" Or strBusiness = "Comm. Details") And strProfNature <> "Income from Firm" Then
                                                cboReturn.Text = "ITR-3"
                                                Exit Sub
                                            ElseIf strMaintainbook = "Not-Maintained" And strProfNature <> "Income from Firm" And blnProprieter = False Then
                                                cboReturn.Text = "ITR-4"
                                                blnProprieter = True
                                            End If
                                        End If
                                    End If
                                Next

                                ' The flags are combined after the loop. Firm plus proprietor rows
                                ' give ITR-3 and firm rows alone give ITR-2. Proprietor rows alone
                                ' give ITR-4, raised to ITR-3 by agricultural income above 5000 or
                                ' a CG flag of "1". With neither flag set, the loop assigned
                                ' nothing, so cboReturn keeps its earlier text. Example: one
                                ' Not-Maintained Income from Firm row and one Not-Maintained 44AD
                                ' row set both flags and give ITR-3.
                                If blnFirm = True And blnProprieter = True Then
                                    cboReturn.Text = "ITR-3"
                                    Exit Sub
                                ElseIf blnFirm = True Then
                                    cboReturn.Text = "ITR-2"
                                    Exit Sub
                                ElseIf blnProprieter = True Then
                                    cboReturn.Text = "ITR-4"
                                    ''''''''''Check ITR-3 ''''''''
                                    If dtIncomeHead.Rows.Count = 0 Then
                                        Exit Sub
                                    Else
                                        If Val(txtAgriIncome.Text) > 5000 Or dtIncomeHead.Rows(0)("CG").ToString = "1" Then
                                            cboReturn.Text = "ITR-3"
                                            Exit Sub
                                        End If
                                    End If
                                End If
                                ''' If no data Added in Business Profession screen.
                            Else
                                ' With no business rows, a nonzero brought-forward business loss
                                ' alone gives ITR-3 with its own tooltip. Otherwise individuals go
                                ' through the ITR-1 check and HUFs get ITR-2.
                                If intBussLoss <> 0 Then
                                    cboReturn.Text = "ITR-3"
                                    ToolTip1.SetToolTip(cboReturn, "Previous year Business loss carried forward.")
                                Else
                                    Select Case strAssesseeStatus
                                        Case "Individual"

                                            ' This is the same ITR-1/ITR-2 rule as for 2018-19 on,
                                            ' except that intOtherLoss already came from the
                                            ' combined query above.
                                            If blnITR1NotApplicable = False Then
                                                '''now calculating ITR-2
                                                '''12-Jan-2017
                                                ITR1Applicability(False)

                                                If blnITR1NotApplicable = False And intOtherLoss = 0 Then
                                                    cboReturn.Text = "ITR-1"
                                                Else
                                                    cboReturn.Text = "ITR-2"
                                                End If

                                            Else
                                                cboReturn.Text = "ITR-2"
                                            End If
                                            ToolTip1.SetToolTip(cboReturn, strITRtoolTip)

                                        Case "HUF"

                                            cboReturn.Text = "ITR-2"

                                    End Select
                                End If
                            End If
                        End If
                    Case Else
                        ''''''''''    INDIVIDUAL 
                        If blnAuditedReturn Then
                            ' Years outside the two arms above use an older mapping. For an
                            ' audited return, a row that is not Int. And Salary gives ITR-4 and
                            ' leaves, and rows that are all Int. And Salary give ITR-3.
                            For intRow As Int16 = 0 To dtBusDetail.Rows.Count - 1
                                If dtBusDetail.Rows(intRow).Item("Business").ToString <> "Int. And Salary" Then
                                    cboReturn.Text = "ITR-4"
                                    Exit Sub
                                Else
                                    cboReturn.Text = "ITR-3"
                                End If
                            Next
                            Exit Sub
                        Else
                            '''''''''     Read Previous Year Loss 
                            StrSql = "select sum(SpeculationLoss+SpecifiedLoss+BussLoss+DepreciationLoss+BussAllowanceLoss) as BussLoss,sum(HPLoss+RaceHorseLoss+STCG15+STCG30+STCGOther+LTCG10+LTCG20) as TotalOtherLoss from BfLosses where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY and LossAY='' "
                            If Not blnIsMySql Then
                                Dim cmdSmall As New SqlClient.SqlCommand(StrSql, cnTPIT)
                                cmdSmall.Parameters.AddWithValue("@AY", strAY)
                                Dim drSmall As SqlClient.SqlDataReader = cmdSmall.ExecuteReader
                                If drSmall.HasRows Then
                                    drSmall.Read()
                                    intBussLoss = Val(drSmall("BussLoss").ToString)
                                    intOtherLoss = Val(drSmall("TotalOtherLoss").ToString)
                                End If
                                drSmall.Close()
                            Else
                                Dim cmdSmallMySql As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                                cmdSmallMySql.Parameters.AddWithValue("@AY", strAY)
                                Dim drSmallMysql As MySql.Data.MySqlClient.MySqlDataReader = cmdSmallMySql.ExecuteReader
                                If drSmallMysql.HasRows Then
                                    drSmallMysql.Read()
                                    intBussLoss = Val(drSmallMysql("BussLoss").ToString)
                                    intOtherLoss = Val(drSmallMysql("TotalOtherLoss").ToString)
                                End If
                                drSmallMysql.Close()
                            End If
                            If dtBusDetail.Rows.Count > 0 Then
                                Dim strMaintainbook As String
                                Dim strProfNature As String
                                Dim strBusiness As String
                                ' The per-row rules match the 2017-18 arm, with the form names
                                ' shifted. Firm-type rows give ITR-3 and other maintained books
                                ' give ITR-4. The first other Not-Maintained row gives ITR-4s, and
                                ' only Add/Less, not Comm. Details, forces ITR-4 here.
                                For i = 0 To dtBusDetail.Rows.Count - 1
                                    strMaintainbook = dtBusDetail.Rows(i).Item("BookOfAccount").ToString
                                    strProfNature = dtBusDetail.Rows(i).Item("BusOrProfNature").ToString
                                    strBusiness = dtBusDetail.Rows(i).Item("Business").ToString
                                    If strMaintainbook = "Maintained (Not-Audited)" And (strProfNature = "Income from Firm" Or strProfNature = "Income from LLP" Or strProfNature = "Income from AOP/BOI") Then
                                        cboReturn.Text = "ITR-3"
                                        blnFirm = True
                                    Else
                                        ''' If Maintainbook = Yes then ITR-4 Applicaple.  
                                        If strMaintainbook = "Maintained (Not-Audited)" Then
                                            cboReturn.Text = "ITR-4"
                                            Exit Sub
                                        ElseIf strMaintainbook = "Not-Maintained" And (strProfNature = "Income from Firm" Or strProfNature = "Income from LLP" Or strProfNature = "Income from AOP/BOI") And blnFirm = False Then
                                            cboReturn.Text = "ITR-3"
                                            blnFirm = True
                                        Else
                                            If strBusiness = "Add/Less" And strProfNature <> "Income from Firm" Then
                                                cboReturn.Text = "ITR-4"
                                                Exit Sub
                                            ElseIf strMaintainbook = "Not-Maintained" And strProfNature <> "Income from Firm" And blnProprieter = False Then
                                                cboReturn.Text = "ITR-4s"
                                                blnProprieter = True
                                            End If
                                        End If
                                    End If
                                Next

                                ' Firm plus proprietor rows give ITR-4 and firm rows alone give
                                ' ITR-3. Proprietor rows alone give ITR-4s, raised to ITR-4 by
                                ' agricultural income above 5000 or a CG flag of "1".
                                If blnFirm = True And blnProprieter = True Then
                                    cboReturn.Text = "ITR-4"
                                    Exit Sub
                                ElseIf blnFirm = True Then
                                    cboReturn.Text = "ITR-3"
                                    Exit Sub
                                ElseIf blnProprieter = True Then
                                    cboReturn.Text = "ITR-4s"
                                    ''check ITR-4
                                    If dtIncomeHead.Rows.Count = 0 Then
                                        Exit Sub
                                    Else
                                        If Val(txtAgriIncome.Text) > 5000 Or dtIncomeHead.Rows(0)("CG").ToString = "1" Then
                                            cboReturn.Text = "ITR-4"
                                            Exit Sub
                                        End If
                                    End If

                                End If
                                ''' If no data Added in Business Profession screen.
                            Else
                                ' A nonzero brought-forward business loss with no business rows
                                ' gives ITR-4 here, with the same tooltip as the 2017-18 arm.
                                If intBussLoss <> 0 Then
                                    cboReturn.Text = "ITR-4"
                                    ToolTip1.SetToolTip(cboReturn, "Previous year Business loss carried forward.")
                                Else
                                    ' Without an income-head row the CG flag used below cannot be
                                    ' read, so ITR-2 is set and the routine ends. The check runs
                                    ' before the status test, so it covers HUF as well.
                                    If dtIncomeHead.Rows.Count = 0 Then
                                        cboReturn.Text = "ITR-2"
                                        Exit Sub
                                    End If
                                    Select Case strAssesseeStatus
                                        Case "Individual"

                                            If blnITR1NotApplicable = False Then
                                                '''now calculating ITR-2
                                                ITR1Applicability(False)
                                                If blnITR1NotApplicable = False And intOtherLoss = 0 Then
                                                    cboReturn.Text = "ITR-1"
                                                Else
                                                    ' If CG Income is Applicable then ITR-2 else ITR-2A
                                                    If dtIncomeHead.Rows(0)("CG").ToString <> "1" And intOtherLoss = 0 Then
                                                        cboReturn.Text = "ITR-2A"
                                                    Else
                                                        cboReturn.Text = "ITR-2"
                                                    End If
                                                End If
                                            Else
                                                If dtIncomeHead.Rows(0)("CG").ToString <> "1" And intOtherLoss = 0 Then
                                                    cboReturn.Text = "ITR-2A"
                                                Else
                                                    cboReturn.Text = "ITR-2"
                                                End If
                                            End If
                                            ToolTip1.SetToolTip(cboReturn, strITRtoolTip)
                                        Case "HUF"
                                            ' If CG Income is Applicable then ITR-2 else ITR-2A
                                            If dtIncomeHead.Rows(0)("CG").ToString = "1" Then
                                                cboReturn.Text = "ITR-2"
                                            Else
                                                cboReturn.Text = "ITR-2A"
                                            End If

                                    End Select
                                End If
                            End If
                        End If
                End Select
        End Select
' The normal path and the error path both leave the routine here.
ExitHandler:
        Exit Sub
ErrHand:
        ' The error is logged with the routine's name and reported. Resume ExitHandler then clears
        ' it and returns, so the caller receives no exception.
        ClsError.LogError("frmTaxDetail - ITRApplicability()")
        ClsError.ReportErrors()
        Resume ExitHandler
    End Sub

End Class
