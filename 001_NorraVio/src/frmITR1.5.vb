' Loads a saved return's tax totals, relief, exempt income and interest figures into this form's
' text boxes and its exempt-income grid. FillTaxDetails_Exempt first reads the first row of the
' shared dtTaxDetails table. It then queries ReliefDetails, OthIncome and InterestDetails for the
' current intAssesseeNo and strAY. Each query runs on either the SQL Server connection cnTPIT or
' the MySQL connection cnTPITMysql, as chosen by blnIsMySql, with the same SQL and the same
' handling of rows. dtTaxDetails must be filled before the call, and the exempt grid is only
' appended to, so rows already in it stay in place.
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form

#Region "Private Functions & Procedures"

    ''' <summary>
    ''' Any runtime error jumps to Err_Handler, which logs and reports it; fields filled before the
    ''' error keep their new values and later fields are left as they were.
    ''' </summary>
    Private Sub FillTaxDetails_Exempt()
        On Error GoTo Err_Handler
        ' With no row in dtTaxDetails, the summary and relief fields are left untouched, but the
        ' OthIncome and interest queries below still run.
        If dtTaxDetails.Rows.Count > 0 Then
            txtOtherIncome.Text = Val(dtTaxDetails.Rows(0)("OthIncome").ToString)
            ' Val turns blank or non-numeric text into 0, so the box ends up as the sum of the two
            ' columns; for example, OthIncome 5000 and ClubbingIncome 1200 give 6200.
            txtOtherIncome.Text = Val(txtOtherIncome.Text) + Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString)
            txtTaxPayableIncome.Text = Val(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString)
            txt87A.Text = Val(dtTaxDetails.Rows(0)("Rebate88E").ToString)
            txtAdvTaxPaid.Text = Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString)
            txtSATaxPaid.Text = Val(dtTaxDetails.Rows(0)("SAPaid").ToString)
            ' Self-assessment tax shown is SAPaid plus TaxPaidBeforeSA, summed the same way as the
            ' other income above.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString)
            ' Relief rows are read only when the stored Relief total is positive; otherwise
            ' txtRelief89 keeps its current text.
            If Val(dtTaxDetails.Rows(0)("Relief").ToString) > 0 Then
                If blnIsMySql = False Then
                    strsql = "Select Section,Amount from ReliefDetails where AssesseeNo=@AssesseeNo and AY=@AY"
                    ' The shared connection is opened only if it isn't already open, and nothing
                    ' here closes it, so later queries reuse it.
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cmdReliefData As SqlCommand
                    ' Parameters are bound by name, so the assessee number and year never become
                    ' part of the SQL text.
                    cmdReliefData = New SqlCommand(strsql, cnTPIT)
                    cmdReliefData.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
                    cmdReliefData.Parameters.AddWithValue("@AY", strAY.ToString)
                    Dim drReliefData As SqlDataReader = cmdReliefData.ExecuteReader
                    If drReliefData.HasRows Then
                        While drReliefData.Read
                            ' Only rows whose Section is the text "89" are used; if several match,
                            ' the last one read wins.
                            If drReliefData("Section").ToString = "89" Then
                                txtRelief89.Text = Val(drReliefData("Amount").ToString)
                            End If
                        End While
                    End If
                    ' The reader is closed before the next command runs on the same connection,
                    ' since an open reader blocks other commands on it.
                    drReliefData.Close()
                Else
                    'For mysql
                    strsql = "Select Section,Amount from ReliefDetails where AssesseeNo=@AssesseeNo and AY=@AY"
                    ' Same query and row handling as the SQL Server branch, run on the MySQL
                    ' connection.
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmdReliefDataMysql As MySqlCommand
                    cmdReliefDataMysql = New MySqlCommand(strsql, cnTPITMysql)
                    cmdReliefDataMysql.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
                    cmdReliefDataMysql.Parameters.AddWithValue("@AY", strAY.ToString)
                    Dim drReliefDataMysql As MySqlDataReader = cmdReliefDataMysql.ExecuteReader
                    If drReliefDataMysql.HasRows Then
                        While drReliefDataMysql.Read
                            If drReliefDataMysql("Section").ToString = "89" Then
                                txtRelief89.Text = Val(drReliefDataMysql("Amount").ToString)
                            End If
                        End While
                    End If
                    drReliefDataMysql.Close()

                End If
            End If
        End If

        ' The statement set here is used by both database branches below, each binding the same
        ' two parameters.
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo=@AssesseeNo and AY=@AY and MinorNo='0'"
        ' Grid row index where the current exempt record is written.
        Dim column As Short

        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmdTaxDetails_Exmpt As SqlCommand
            Dim drTaxDetails_Exmpt As SqlDataReader
            cmdTaxDetails_Exmpt = New SqlCommand(strsql, cnTPIT)
            cmdTaxDetails_Exmpt.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmdTaxDetails_Exmpt.Parameters.AddWithValue("@AY", strAY.ToString)
            drTaxDetails_Exmpt = cmdTaxDetails_Exmpt.ExecuteReader
            While drTaxDetails_Exmpt.Read
                ' Sources found in DicExemptItemList are mapped to a section code; sources not in
                ' it are added only when their OthIncOthInfo text contains EXEMPT.
                If DicExemptItemList.ContainsKey(drTaxDetails_Exmpt("strOthIncomeSource").ToString) = True Then
                    Dim strk As String
                    strk = DicExemptItemList.Item(drTaxDetails_Exmpt("strOthIncomeSource").ToString).ToString
                    ' A mapped code of "10(34)" goes to txtExempt34 instead of the grid, and the
                    ' GoTo jumps past the row-adding code, so no grid row is created for it.
                    If strk <> "10(34)" Then
                    Else
                        txtExempt34.Text = Val(drTaxDetails_Exmpt("OthIncome").ToString)
                        GoTo NxtRecord
                    End If
                    ' RowCount grows first, and the write row is then taken from the count of
                    ' non-empty rows: with 0 filled rows, NonEmptyRowCount - 1 is -1, which is
                    ' clamped to 0; with 2 filled rows it is 1, and adding 1 gives row 2, the next
                    ' free row.
                    sprExemptIncome_Sheet1.RowCount += 1
                    column = sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                    If column < 0 Then
                        column = 0
                    Else
                        column = column + 1
                    End If
                    ' Codes "10(10D)" and "10(12)" go into column 0 as values; any other mapped
                    ' code is written as "Any Other", with the raw source text in column 1. Column
                    ' 2 always gets the amount.
                    If DicExemptItemList.Item(drTaxDetails_Exmpt("strOthIncomeSource").ToString).ToString = "10(10D)" Then
                        sprExemptIncome_Sheet1.Cells(column, 0).Value = "10(10D)"
                    ElseIf DicExemptItemList.Item(drTaxDetails_Exmpt("strOthIncomeSource").ToString).ToString = "10(12)" Then
                        sprExemptIncome_Sheet1.Cells(column, 0).Value = "10(12)"
                    Else
                        sprExemptIncome_Sheet1.Cells(column, 0).Text = "Any Other"
                        sprExemptIncome_Sheet1.Cells(column, 1).Text = drTaxDetails_Exmpt("strOthIncomeSource").ToString
                    End If
                    sprExemptIncome_Sheet1.Cells(column, 2).Text = Val(drTaxDetails_Exmpt("OthIncome").ToString)
NxtRecord:
                Else
                    ' InStr returns the 1-based match position, which If treats as True when it is
                    ' non-zero; UCase with CompareMethod.Text makes the match ignore case.
                    If InStr(UCase(drTaxDetails_Exmpt("OthIncOthInfo").ToString), "EXEMPT", CompareMethod.Text) Then
                        sprExemptIncome_Sheet1.RowCount += 1
                        column = sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                        If column < 0 Then
                            column = 0
                        Else
                            column = column + 1
                        End If
                        sprExemptIncome_Sheet1.Cells(column, 0).Text = "Any Other"
                        sprExemptIncome_Sheet1.Cells(column, 1).Text = drTaxDetails_Exmpt("strOthIncomeSource").ToString
                        sprExemptIncome_Sheet1.Cells(column, 2).Text = Val(drTaxDetails_Exmpt("OthIncome").ToString)
                    End If
                End If
            End While
            drTaxDetails_Exmpt.Close()
            ' Agricultural income comes from the same first dtTaxDetails row read at the top.
            txtExmtAgri.Text = Val(dtTaxDetails.Rows(0)("AgriIncome").ToString)
            strsql = "Select * FROM InterestDetails WHERE AssesseeNo = @AssesseeNo AND AY = @AY ;"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim drInterestData As SqlDataReader
            cmdTaxDetails_Exmpt = New SqlCommand(strsql, cnTPIT)
            cmdTaxDetails_Exmpt.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            cmdTaxDetails_Exmpt.Parameters.AddWithValue("@AY", strAY)
            drInterestData = cmdTaxDetails_Exmpt.ExecuteReader
            ' Only the first InterestDetails row is read; with no row, the interest boxes and the
            ' return code keep their current values.
            If drInterestData.HasRows Then
                drInterestData.Read()
                ' For each interest field, a Tic value of 1 or more selects the User column and
                ' anything else selects the System column; for example, Int234ATic 0 shows
                ' Int234ASystem.
                If Val(drInterestData("Int234ATic").ToString) >= 1 Then
                    txtInterest234A.Text = drInterestData("Int234AUser").ToString
                Else
                    txtInterest234A.Text = drInterestData("Int234ASystem").ToString
                End If
                If Val(drInterestData("Int234BTic").ToString) >= 1 Then
                    txtInterest234B.Text = drInterestData("Int234BUser").ToString
                Else
                    txtInterest234B.Text = drInterestData("Int234BSystem").ToString
                End If
                If Val(drInterestData("Int234CTic").ToString) >= 1 Then
                    txtInterest234C.Text = drInterestData("Int234CUser").ToString
                Else
                    txtInterest234C.Text = drInterestData("Int234CSystem").ToString
                End If
                If Val(drInterestData("Int234FTic").ToString) >= 1 Then
                    txtInterest234F.Text = drInterestData("Int234FUser").ToString
                Else
                    txtInterest234F.Text = drInterestData("Int234FSystem").ToString
                End If
                ' strVerDate takes the stored filing-date text as it is, even when it isn't a
                ' valid date.
                strVerDate = drInterestData("ReturnFileOn").ToString
                ' The return code is set only when both texts parse as dates: a filing on or
                ' before DueDate selects index 0, and a later one selects index 1. If either isn't
                ' a date, the combo keeps its selection.
                If IsDate(drInterestData("DueDate").ToString) And IsDate(drInterestData("ReturnFileOn").ToString) Then
                    If CDate(drInterestData("DueDate").ToString) >= CDate(drInterestData("ReturnFileOn").ToString) Then
                        cboReturnCode.SelectedIndex = 0
                    Else
                        cboReturnCode.SelectedIndex = 1
                    End If
                End If
            End If
            drInterestData.Close()

        Else
            ' This MySQL branch mirrors the SQL Server branch step for step, so a change to one
            ' needs the same change in the other.
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmdTaxDetails_ExmptMysql As MySqlCommand
            Dim drTaxDetails_ExmptMysql As MySqlDataReader
            cmdTaxDetails_ExmptMysql = New MySqlCommand(strsql, cnTPITMysql)
            cmdTaxDetails_ExmptMysql.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmdTaxDetails_ExmptMysql.Parameters.AddWithValue("@AY", strAY.ToString)
            drTaxDetails_ExmptMysql = cmdTaxDetails_ExmptMysql.ExecuteReader
            While drTaxDetails_ExmptMysql.Read
                If DicExemptItemList.ContainsKey(drTaxDetails_ExmptMysql("strOthIncomeSource").ToString) = True Then
                    Dim strk As String
                    strk = DicExemptItemList.Item(drTaxDetails_ExmptMysql("strOthIncomeSource").ToString).ToString
                    ' As above, a "10(34)" code fills txtExempt34 and skips adding a grid row.
                    If strk <> "10(34)" Then
                    Else
                        txtExempt34.Text = Val(drTaxDetails_ExmptMysql("OthIncome").ToString)
                        GoTo NxtRecordMysql
                    End If
                    sprExemptIncome_Sheet1.RowCount += 1
                    ' Same row-placement rule as the SQL Server branch: the write row is 0 for an
                    ' empty grid, otherwise the count of non-empty rows.
                    column = sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                    If column < 0 Then
                        column = 0
                    Else
                        column = column + 1
                    End If
                    If DicExemptItemList.Item(drTaxDetails_ExmptMysql("strOthIncomeSource").ToString).ToString = "10(10D)" Then
                        sprExemptIncome_Sheet1.Cells(column, 0).Value = "10(10D)"
                    ElseIf DicExemptItemList.Item(drTaxDetails_ExmptMysql("strOthIncomeSource").ToString).ToString = "10(12)" Then
                        sprExemptIncome_Sheet1.Cells(column, 0).Value = "10(12)"
                    Else
                        sprExemptIncome_Sheet1.Cells(column, 0).Text = "Any Other"
                        sprExemptIncome_Sheet1.Cells(column, 1).Text = drTaxDetails_ExmptMysql("strOthIncomeSource").ToString
                    End If
                    sprExemptIncome_Sheet1.Cells(column, 2).Text = Val(drTaxDetails_ExmptMysql("OthIncome").ToString)
NxtRecordMysql:
                Else
                    ' Unmapped sources are listed under "Any Other" only when their OthIncOthInfo
                    ' text contains EXEMPT, in any case.
                    If InStr(UCase(drTaxDetails_ExmptMysql("OthIncOthInfo").ToString), "EXEMPT", CompareMethod.Text) Then
                        sprExemptIncome_Sheet1.RowCount += 1
                        column = sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                        If column < 0 Then
                            column = 0
                        Else
                            column = column + 1
                        End If
                        sprExemptIncome_Sheet1.Cells(column, 0).Text = "Any Other"
                        sprExemptIncome_Sheet1.Cells(column, 1).Text = drTaxDetails_ExmptMysql("strOthIncomeSource").ToString
                        sprExemptIncome_Sheet1.Cells(column, 2).Text = Val(drTaxDetails_ExmptMysql("OthIncome").ToString)
                    End If
                End If
            End While
            drTaxDetails_ExmptMysql.Close()
            txtExmtAgri.Text = Val(dtTaxDetails.Rows(0)("AgriIncome").ToString)
            strsql = "Select * FROM InterestDetails WHERE AssesseeNo = @AssesseeNo AND AY = @AY ;"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim drInterestData As MySqlDataReader
            cmdTaxDetails_ExmptMysql = New MySqlCommand(strsql, cnTPITMysql)
            cmdTaxDetails_ExmptMysql.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            cmdTaxDetails_ExmptMysql.Parameters.AddWithValue("@AY", strAY)
            drInterestData = cmdTaxDetails_ExmptMysql.ExecuteReader
            If drInterestData.HasRows Then
                drInterestData.Read()
                ' A Tic of 1 or more picks the User column over the System column, as in the SQL
                ' Server branch.
                If Val(drInterestData("Int234ATic").ToString) >= 1 Then
                    txtInterest234A.Text = drInterestData("Int234AUser").ToString
                Else
                    txtInterest234A.Text = drInterestData("Int234ASystem").ToString
                End If
                If Val(drInterestData("Int234BTic").ToString) >= 1 Then
                    txtInterest234B.Text = drInterestData("Int234BUser").ToString
                Else
                    txtInterest234B.Text = drInterestData("Int234BSystem").ToString
                End If
                If Val(drInterestData("Int234CTic").ToString) >= 1 Then
                    txtInterest234C.Text = drInterestData("Int234CUser").ToString
                Else
                    txtInterest234C.Text = drInterestData("Int234CSystem").ToString
                End If
                If Val(drInterestData("Int234FTic").ToString) >= 1 Then
                    txtInterest234F.Text = drInterestData("Int234FUser").ToString
                Else
                    txtInterest234F.Text = drInterestData("Int234FSystem").ToString
                End If
                strVerDate = drInterestData("ReturnFileOn").ToString
                ' Index 0 means filed on or before DueDate and index 1 means filed after it; text
                ' that doesn't parse as a date leaves the combo unchanged.
                If IsDate(drInterestData("DueDate").ToString) And IsDate(drInterestData("ReturnFileOn").ToString) Then
                    If CDate(drInterestData("DueDate").ToString) >= CDate(drInterestData("ReturnFileOn").ToString) Then
                        cboReturnCode.SelectedIndex = 0
                    Else
                        cboReturnCode.SelectedIndex = 1
                    End If
                End If
            End If
            drInterestData.Close()
        End If
' The normal path exits here so it doesn't fall into the error handler below.
Exit_Handler:
        Exit Sub
' Logs and reports the error under this method's tag; Resume then clears the error state and
' leaves through Exit_Handler.
Err_Handler:
        ClsError.LogError("frmITR-1 - FillTaxDetails()")
        ClsError.ReportErrors()
        Resume Exit_Handler
    End Sub

#End Region


End Class
