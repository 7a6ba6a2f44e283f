' Loads the saved deductions of the current assessee (intAssesseeNo) for the assessment year strAY
' into the sprDeduction grid and the separate 80D controls, then trims them to the allowed total.
' The Deduction table is read once through Connect.GetTable. blnIsMySql then chooses between two
' copies of the same loop: one reads detail tables through the SQL Server connection cnTPIT, the
' other through the MySQL connection cnTPITMysql. Each deduction record writes grid rows at a
' running row index and grows the grid as needed; 80CCE records expand into rows built from
' Investment80CCE, and 80D records fill their own combo and text boxes. After sprDeduction_Change
' runs, txtTotalDeduction is compared with DeductibleAmtTotal in dtTaxDetails, so dtTaxDetails
' must already hold a row before this is called.
Imports System.Math
Imports Microsoft.Office.Interop.Word
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIORenderer
Imports Syncfusion.Pdf
Imports ElvaTec
Imports System.Data.OleDb
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI
Imports MySql.Data.MySqlClient

Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form

#Region "Local Variables"
#End Region

#Region "Local Functions"
    ''' <summary>
    ''' Get the Deduction Details of the selected assessee based upon Assessment Year.
    ''' </summary>
    Private Sub FillDeductionDetails()
        ' Any runtime error jumps to Err_Handler, which logs and reports it and leaves through
        ' Exit_Handler. A failure partway through therefore leaves the grid partly filled, and the
        ' trimming step is not run.
        On Error GoTo Err_Handler

        ' These are declared once, outside the row loop, so they keep running totals over every
        ' Investment80CCE line read during this call rather than being reset per deduction record.
        Dim lngCCE As Long = 0, lng80CCD1 As Long = 0
        ' introw is the next grid row to write. It advances only when a grid row is written, so
        ' 80D records, which go to other controls, leave no blank row in the grid.
        Dim introw As Short = 0, introw80DDCount As Long = 0, lngSeverity As Long = 0
        Dim dtTable As New DataTable
        ' strsql is shared with the rest of the form and is overwritten below by each detail
        ' query.
        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
        dtTable = Connect.GetTable(strsql)
        ' When the assessee has no saved deductions, the grid is left as it is, but the total
        ' check and the second sprDeduction_Change call below still run.
        If dtTable.Rows.Count > 0 Then
            ' Both branches apply the same per-code logic and differ only in the database
            ' provider, so any change to one must be repeated in the other.
            If Not blnIsMySql Then
                Dim i As Integer
                For i = 0 To dtTable.Rows.Count - 1

                    ' The sheet grows one row at a time, so introw is always a valid row index
                    ' before any cell in that row is written.
                    If introw >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If

                    ' The deduction code is the text before the first hyphen, trimmed. For
                    ' example, "80CCE - Investments" gives "80CCE". A value with no hyphen is
                    ' compared as a whole after trimming.
                    If String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim() = "80CCE" Then

                        Dim Desc As String

                        ' For 80CCE the amounts on the Deduction row itself are not used. The
                        ' gross and deductible values are rebuilt from the individual investment
                        ' lines.
                        strsql = "select * from Investment80CCE where AssesseeNo=@AssesseeNo and AY=@AY"
                        Desc = ""
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        Dim cmd As New SqlClient.SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
                        ' A Nothing strAY is sent as an empty string, so the query still runs and
                        ' simply matches no rows when the year is unset.
                        cmd.Parameters.AddWithValue("@AY", If(strAY, String.Empty))
                        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                        If dr.HasRows Then
                            While dr.Read
                                Desc = dr("InvestmentDesc").ToString
                                ' Lines whose description contains "80CCD(1)" are summed apart
                                ' from every other investment. Val turns blank or non-numeric
                                ' amounts into 0.
                                If Desc.Contains("80CCD(1)") Then
                                    lng80CCD1 = lng80CCD1 + Val(dr("InvestmentAmt").ToString)
                                Else
                                    lngCCE = lngCCE + Val(dr("InvestmentAmt").ToString)
                                End If
                            End While
                        End If
                        ' The reader must be closed before another command runs on the same
                        ' connection, because the next record's detail query reuses cnTPIT.
                        dr.Close()
                        sprDeduction_Sheet1.Cells(introw, 0).Text = "80C"
                        sprDeduction_Sheet1.Cells(introw, 1).Text = lngCCE
                        ' Column 1 holds the gross 80C total and column 2 holds the amount capped
                        ' at 150000. For example, a gross of 180000 shows 150000 as deductible.
                        sprDeduction_Sheet1.Cells(introw, 2).Text = IIf(lngCCE > 150000, 150000, lngCCE)

                        introw = introw + 1

                        ' The 80CCD(1) row is added only when some amount was found, so most
                        ' assessees get just the 80C row.
                        If lng80CCD1 > 0 Then
                            If introw >= sprDeduction_Sheet1.RowCount Then
                                sprDeduction_Sheet1.RowCount += 1
                            End If
                            sprDeduction_Sheet1.Cells(introw, 0).Text = "80CCDEmployeeOrSE"
                            sprDeduction_Sheet1.Cells(introw, 1).Text = lng80CCD1
                            ' 80CCD(1) may only use what remains of the shared 150000 limit after
                            ' 80C. For example, with lngCCE 120000 and lng80CCD1 50000, the room
                            ' is 30000 and 30000 is shown. With lngCCE 160000, 0 is shown. Column
                            ' 1 still keeps the full gross amount.
                            If lngCCE >= 150000 Then
                                lng80CCD1 = 0
                            Else
                                lng80CCD1 = If(lng80CCD1 > 150000 - lngCCE, 150000 - lngCCE, lng80CCD1)
                            End If
                            sprDeduction_Sheet1.Cells(introw, 2).Text = lng80CCD1
                            introw = introw + 1
                            ' The extra row is added ahead of time, so the next record's check at
                            ' the top of the loop finds room already made.
                            If introw >= sprDeduction_Sheet1.RowCount Then
                                sprDeduction_Sheet1.RowCount += 1
                            End If
                        End If
                    ElseIf String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim() = "80D" Then

                        strsql = "select * from Deduction80D where AssesseeNo=@AssesseeNo  and AY=@AY"

                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        Dim cmd1 As New SqlClient.SqlCommand(strsql, cnTPIT)
                        ' Here the assessee number is passed as a string, while the 80CCE query
                        ' passes it as an integer. Both are compared against the same AssesseeNo
                        ' column.
                        cmd1.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString())
                        cmd1.Parameters.AddWithValue("@AY", strAY.ToString())
                        Dim dr As SqlClient.SqlDataReader = cmd1.ExecuteReader
                        If dr.HasRows Then
                            Dim strPremiumDesc As String
                            While dr.Read
                                strPremiumDesc = dr("Desc80D").ToString
                                ' Each premium line is routed by its Desc80D text. Any description
                                ' other than the two named ones goes to the health-insurance
                                ' controls. If several lines share a category, the last one read
                                ' overwrites the earlier ones.
                                Select Case strPremiumDesc
                                    Case "Medical Expenditure"
                                        cbo80DMedical.Text = dr("PremiumDesc").ToString
                                        txt80DMedical.Text = Val(dr("PremiumAmt").ToString)
                                    Case "Preventive Health CheckUp"
                                        cbo80DPreventive.Text = dr("PremiumDesc").ToString
                                        txt80DPreventive.Text = Val(dr("PremiumAmt").ToString)
                                    Case Else
                                        cbo80DHealth.Text = dr("PremiumDesc").ToString
                                        txt80DHealth.Text = Val(dr("PremiumAmt").ToString)
                                End Select
                            End While
                        End If
                        dr.Close()
                        ' The 80D total shown comes from the Deduction row's DeductibleAmt, not
                        ' from adding up the premium lines loaded above.
                        txtTotal80DDeduction.Text = Val(dtTable.Rows(i).Item("DeductibleAmt").ToString)
                    ElseIf String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim() = "80DD" Then
                        sprDeduction_Sheet1.Cells(introw, 0).Text = "80DD"
                        sprDeduction_Sheet1.Cells(introw, 1).Text = Val(dtTable.Rows(i).Item("DedGrossAmt").ToString())
                        sprDeduction_Sheet1.Cells(introw, 2).Text = Val(dtTable.Rows(i).Item("DeductibleAmt").ToString())
                        ' This is called after the code and amounts are written and before column
                        ' 3 gets its descriptive text.
                        Set80ComboCellTypeText("80DD", introw, sprDeduction_Sheet1)
                        ' A stored DedOtherInfo of exactly "False" maps to the non-severe text.
                        ' Every other value, including "True" or an empty string, maps to the
                        ' severe text.
                        sprDeduction_Sheet1.Cells(introw, 3).Text = If(dtTable.Rows(i).Item("DedOtherInfo").ToString() = "False", "Dependent person with Disability", "Dependent person with Severe Disability")
                        introw = introw + 1
                        If introw >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    ElseIf String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim() = "80DDB" Then

                        sprDeduction_Sheet1.Cells(introw, 0).Text = "80DDB"
                        sprDeduction_Sheet1.Cells(introw, 1).Text = Val(dtTable.Rows(i).Item("DedGrossAmt").ToString())
                        sprDeduction_Sheet1.Cells(introw, 2).Text = Val(dtTable.Rows(i).Item("DeductibleAmt").ToString())
                        Set80ComboCellTypeText("80DDB", introw, sprDeduction_Sheet1)
                        ' For 80DDB, column 3 receives DedOtherInfo exactly as stored, with no
                        ' True/False mapping.
                        sprDeduction_Sheet1.Cells(introw, 3).Text = dtTable.Rows(i).Item("DedOtherInfo").ToString()
                        introw = introw + 1
                        If introw >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    ElseIf String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim() = "80U" Then

                        sprDeduction_Sheet1.Cells(introw, 0).Text = "80U"
                        sprDeduction_Sheet1.Cells(introw, 1).Text = Val(dtTable.Rows(i).Item("DedGrossAmt").ToString())
                        sprDeduction_Sheet1.Cells(introw, 2).Text = Val(dtTable.Rows(i).Item("DeductibleAmt").ToString())
                        Set80ComboCellTypeText("80U", introw, sprDeduction_Sheet1)
                        ' The same "False" test as 80DD chooses between the normal and severe
                        ' self-disability texts.
                        sprDeduction_Sheet1.Cells(introw, 3).Text = If(dtTable.Rows(i).Item("DedOtherInfo").ToString() = "False", "Self with disability", "Self with severe disability")
                        introw = introw + 1
                        If introw >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    ElseIf String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim() = "80CCD(2)" Then
                        ' 80CCD(2) records are labelled "80CCDEmployer". Unlike the disability
                        ' rows, the amounts are copied as raw text without Val, so a blank stored
                        ' value stays blank.
                        sprDeduction_Sheet1.Cells(introw, 0).Text = "80CCDEmployer"
                        sprDeduction_Sheet1.Cells(introw, 1).Text = dtTable.Rows(i).Item("DedGrossAmt").ToString()
                        sprDeduction_Sheet1.Cells(introw, 2).Text = dtTable.Rows(i).Item("DeductibleAmt").ToString()
                        introw = introw + 1
                        If introw >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    Else
                        ' Any code not handled above is shown under its own parsed code, with
                        ' gross and deductible amounts copied as text.
                        sprDeduction_Sheet1.Cells(introw, 0).Text = String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim()
                        sprDeduction_Sheet1.Cells(introw, 1).Text = dtTable.Rows(i).Item("DedGrossAmt").ToString()
                        sprDeduction_Sheet1.Cells(introw, 2).Text = dtTable.Rows(i).Item("DeductibleAmt").ToString()
                        introw = introw + 1
                        If introw >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    End If
                Next
            Else
                ' This is the MySQL copy of the loop above; the row handling and the 150000 limits
                ' must stay in step with it.
                Dim i As Integer
                For i = 0 To dtTable.Rows.Count - 1

                    If introw >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If

                    If String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim() = "80CCE" Then

                        Dim Desc As String

                        strsql = "select * from Investment80CCE where AssesseeNo=@AssesseeNo and AY=@AY"
                        Desc = ""
                        ' cnTPITMysql is opened on demand and left open after the call, as in the
                        ' SQL Server branch.
                        If Not cnTPITMysql.State = ConnectionState.Open Then cnTPITMysql.Open()
                        Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                        cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
                        cmd.Parameters.AddWithValue("@AY", If(strAY, String.Empty))
                        Dim dr As MySqlDataReader = cmd.ExecuteReader
                        If dr.HasRows Then
                            While dr.Read
                                Desc = dr("InvestmentDesc").ToString
                                If Desc.Contains("80CCD(1)") Then
                                    lng80CCD1 = lng80CCD1 + Val(dr("InvestmentAmt").ToString)
                                Else
                                    lngCCE = lngCCE + Val(dr("InvestmentAmt").ToString)
                                End If
                            End While
                        End If
                        ' The MySQL reader is closed before the next command uses cnTPITMysql.
                        dr.Close()
                        sprDeduction_Sheet1.Cells(introw, 0).Text = "80C"
                        sprDeduction_Sheet1.Cells(introw, 1).Text = lngCCE
                        sprDeduction_Sheet1.Cells(introw, 2).Text = IIf(lngCCE > 150000, 150000, lngCCE)

                        introw = introw + 1

                        If lng80CCD1 > 0 Then
                            If introw >= sprDeduction_Sheet1.RowCount Then
                                sprDeduction_Sheet1.RowCount += 1
                            End If
                            sprDeduction_Sheet1.Cells(introw, 0).Text = "80CCDEmployeeOrSE"
                            sprDeduction_Sheet1.Cells(introw, 1).Text = lng80CCD1
                            If lngCCE >= 150000 Then
                                lng80CCD1 = 0
                            Else
                                lng80CCD1 = If(lng80CCD1 > 150000 - lngCCE, 150000 - lngCCE, lng80CCD1)
                            End If
                            sprDeduction_Sheet1.Cells(introw, 2).Text = lng80CCD1
                            introw = introw + 1
                            If introw >= sprDeduction_Sheet1.RowCount Then
                                sprDeduction_Sheet1.RowCount += 1
                            End If
                        End If
                    ElseIf String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim() = "80D" Then

                        strsql = "select * from Deduction80D where AssesseeNo=@AssesseeNo  and AY=@AY"

                        If Not cnTPITMysql.State = ConnectionState.Open Then cnTPITMysql.Open()
                        Dim cmd1 As New MySqlCommand(strsql, cnTPITMysql)
                        cmd1.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString())
                        cmd1.Parameters.AddWithValue("@AY", strAY.ToString())
                        Dim dr As MySqlDataReader = cmd1.ExecuteReader
                        If dr.HasRows Then
                            Dim strPremiumDesc As String
                            While dr.Read
                                strPremiumDesc = dr("Desc80D").ToString
                                Select Case strPremiumDesc
                                    Case "Medical Expenditure"
                                        cbo80DMedical.Text = dr("PremiumDesc").ToString
                                        txt80DMedical.Text = Val(dr("PremiumAmt").ToString)
                                    Case "Preventive Health CheckUp"
                                        cbo80DPreventive.Text = dr("PremiumDesc").ToString
                                        txt80DPreventive.Text = Val(dr("PremiumAmt").ToString)
                                    Case Else
                                        cbo80DHealth.Text = dr("PremiumDesc").ToString
                                        txt80DHealth.Text = Val(dr("PremiumAmt").ToString)
                                End Select
                            End While
                        End If
                        dr.Close()
                        txtTotal80DDeduction.Text = Val(dtTable.Rows(i).Item("DeductibleAmt").ToString)
                    ElseIf String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim() = "80DD" Then
                        sprDeduction_Sheet1.Cells(introw, 0).Text = "80DD"
                        sprDeduction_Sheet1.Cells(introw, 1).Text = Val(dtTable.Rows(i).Item("DedGrossAmt").ToString())
                        sprDeduction_Sheet1.Cells(introw, 2).Text = Val(dtTable.Rows(i).Item("DeductibleAmt").ToString())
                        Set80ComboCellTypeText("80DD", introw, sprDeduction_Sheet1)
                        sprDeduction_Sheet1.Cells(introw, 3).Text = If(dtTable.Rows(i).Item("DedOtherInfo").ToString() = "False", "Dependent person with Disability", "Dependent person with Severe Disability")
                        introw = introw + 1
                        If introw >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    ElseIf String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim() = "80DDB" Then

                        sprDeduction_Sheet1.Cells(introw, 0).Text = "80DDB"
                        sprDeduction_Sheet1.Cells(introw, 1).Text = Val(dtTable.Rows(i).Item("DedGrossAmt").ToString())
                        sprDeduction_Sheet1.Cells(introw, 2).Text = Val(dtTable.Rows(i).Item("DeductibleAmt").ToString())
                        Set80ComboCellTypeText("80DDB", introw, sprDeduction_Sheet1)
                        sprDeduction_Sheet1.Cells(introw, 3).Text = dtTable.Rows(i).Item("DedOtherInfo").ToString()
                        introw = introw + 1
                        If introw >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    ElseIf String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim() = "80U" Then

                        sprDeduction_Sheet1.Cells(introw, 0).Text = "80U"
                        sprDeduction_Sheet1.Cells(introw, 1).Text = Val(dtTable.Rows(i).Item("DedGrossAmt").ToString())
                        sprDeduction_Sheet1.Cells(introw, 2).Text = Val(dtTable.Rows(i).Item("DeductibleAmt").ToString())
                        Set80ComboCellTypeText("80U", introw, sprDeduction_Sheet1)
                        sprDeduction_Sheet1.Cells(introw, 3).Text = If(dtTable.Rows(i).Item("DedOtherInfo").ToString() = "False", "Self with disability", "Self with severe disability")
                        introw = introw + 1
                        If introw >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    ElseIf String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim() = "80CCD(2)" Then
                        sprDeduction_Sheet1.Cells(introw, 0).Text = "80CCDEmployer"
                        sprDeduction_Sheet1.Cells(introw, 1).Text = dtTable.Rows(i).Item("DedGrossAmt").ToString()
                        sprDeduction_Sheet1.Cells(introw, 2).Text = dtTable.Rows(i).Item("DeductibleAmt").ToString()
                        introw = introw + 1
                        If introw >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    Else
                        sprDeduction_Sheet1.Cells(introw, 0).Text = String.Concat(dtTable.Rows(i).Item("Deduction").ToString.Split("-"c)(0)).Trim()
                        sprDeduction_Sheet1.Cells(introw, 1).Text = dtTable.Rows(i).Item("DedGrossAmt").ToString()
                        sprDeduction_Sheet1.Cells(introw, 2).Text = dtTable.Rows(i).Item("DeductibleAmt").ToString()
                        introw = introw + 1
                        If introw >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    End If
                Next
            End If
        End If
        ' The Deduction table is only needed for the loop, so it is released here, before the
        ' totals are checked.
        dtTable.Dispose()
        ' The change handler is called directly with Nothing for both sender and event arguments.
        ' The comparison below reads txtTotalDeduction right after this call.
        sprDeduction_Change(Nothing, Nothing)

        ' Trimming happens only when the shown total exceeds DeductibleAmtTotal. dtTaxDetails must
        ' have at least one row, or the error handler takes over.
        If Val(txtTotalDeduction.Text) > Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString) Then
            Dim intLastRow As Short
            Dim Test As Double
            Dim sprTotal As Short
            ' Test is the allowance still left to hand out while walking the grid from the top.
            Test = Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString)
            ' Only rows up to the last non-empty one are visited, so the spare row added at the
            ' end is skipped.
            intLastRow = sprDeduction_Sheet1.NonEmptyRowCount - 1
            For sprTotal = 0 To intLastRow
                ' The first row whose amount reaches the remaining allowance is cut to that
                ' allowance, and Test becomes 0. After that, every later non-negative row is set
                ' to 0. For example, with a cap of 160000 and rows of 150000 and 25000, the first
                ' row keeps 150000 (Test becomes 10000) and the second row becomes 10000, so the
                ' total equals the cap.
                If Val(sprDeduction_Sheet1.Cells(sprTotal, 2).Value) >= Test And Test >= 0 Then
                    sprDeduction_Sheet1.Cells(sprTotal, 2).Value = Test
                    Test = 0
                Else
                    ' A row smaller than the remaining allowance keeps its value and uses up part
                    ' of the allowance.
                    Test = Test - Val(sprDeduction_Sheet1.Cells(sprTotal, 2).Value)
                End If
            Next
            ' The 80D total is trimmed last, from whatever allowance the grid rows left. If the
            ' grid has already used it all, Test is 0 and the 80D total becomes 0.
            If Val(txtTotal80DDeduction.Text) >= Test And Test >= 0 Then
                txtTotal80DDeduction.Text = Test
                Test = 0
            Else
                Test = Test - Val(txtTotal80DDeduction.Text)
            End If
        End If
        ' The handler runs again so that anything derived from the grid reflects the trimmed
        ' amounts.
        sprDeduction_Change(Nothing, Nothing)
Exit_Handler:
        Exit Sub
Err_Handler:
        ' The logged location text names FillDeduction, not FillDeductionDetails, so search for
        ' that string when tracing these log entries.
        ClsError.LogError("frmITR1 - FillDeduction()")
        ClsError.ReportErrors()
        Resume Exit_Handler
    End Sub

#End Region


End Class
