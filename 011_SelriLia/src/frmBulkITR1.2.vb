' Fills the bulk ITR-1 spreadsheet with one row per salaried employee, taking the data from a
' separate TDS database. When the fill picture is clicked, the code reads the current assessee's
' TAN and name and finds the matching assessee number in the TDS database. It loads that
' assessee's deductee details, deductions and quarterly tax totals into in-memory tables. It then
' reads the Form 24Q salary rows one at a time, looks each employee up in those tables and calls
' SalaryTaxCalculation on each row. CheckSeniorCitizen separately classifies a date of birth
' against 1 April of an assessment year.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Data.SqlClient
Partial Public Class frmBulkITR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fetches each lookup table in full before the salary reader opens on the same cnTDS
    ''' connection, because a second reader cannot run on that connection while the first is open.
    ''' Each employee row then needs only in-memory Select calls.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.Click

        ' Both strings are derived by swapping the database name, so the registered connection
        ' string must contain "BriteRex" for the TDS database to be reached.
        Dim strTDSConnectionString As String = strRegConnectionString.Replace("BriteRex", "GalreRenTDS")
        Dim strMasterConnectionString As String = strRegConnectionString.Replace("BriteRex", "master")
        Dim cnTDS As New SqlConnection(strTDSConnectionString)
        cnTDS.Open()
        Dim intYear As Integer
        ' Takes the first four characters of strAY as the year, so text starting "2019" gives
        ' intYear 2019 and strFY "2018-2019". The table names below use this with underscores, for
        ' example TDS_DeductionDetails_2018_2019.
        intYear = Val(Strings.Left(strAY, 4))
        strFY = (intYear - 1).ToString & "-" & intYear.ToString
        Dim strdeducteetan As String
        Dim intTDSAssno As Integer
        Dim strName As String
        ' Only the first returned row is read, and TAN and name stay unset when the assessee
        ' number has no row.
        strsql = "select TAN,AssesseeName from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""
        If cnTPIT.State = ConnectionState.Closed Then cnTPIT.Open()
        Dim cmd = New SqlCommand(strsql, cnTPIT)
        Dim drTPIT As SqlDataReader
        drTPIT = cmd.ExecuteReader()
        If drTPIT.HasRows = True Then
            drTPIT.Read()
            strdeducteetan = drTPIT("TAN").ToString
            strName = drTPIT("AssesseeName").ToString
        End If
        drTPIT.Close()
        ' The TAN links the two databases: this maps it to the TDS side's own assessee number,
        ' which keys every query that follows.
        strsql = "Select AssesseeNo From [TDS_AssesseeInfo] Where TAN=@TAN"
        cmd = New SqlCommand(strsql, cnTDS)
        cmd.Parameters.AddWithValue("@TAN", strdeducteetan.ToString)
        Dim drTDS As SqlDataReader
        drTDS = cmd.ExecuteReader()
        If drTDS.HasRows = True Then
            drTDS.Read()
            ' When no TDS assessee has this TAN, intTDSAssno stays 0 and the later queries filter
            ' on AssesseeNo=0.
            intTDSAssno = Val(drTDS("AssesseeNo").ToString)
        End If
        drTDS.Close()
        ' Restricted to Form 24Q deductees. Rows are matched to employees later by PAN.
        strsql = "Select PAN,Address1,Address2,Address3,Pin,DOB,Sex,ResStatus,EmailId,ContactNo" & _
                                " From [TDS_DeducteeDetails] Where AssesseeNo=" & intTDSAssno.ToString & " and FormNo='24Q'"

        Dim sda As New SqlDataAdapter(strsql, cnTDS)
        Dim dtTDSDeducteeDetails As New DataTable
        sda.Fill(dtTDSDeducteeDetails)
        ' Deductions are linked to salary rows through SalDetailSrNo rather than PAN, so they are
        ' fetched without a PAN column.
        strsql = "Select SectionID,DeductibleAmount,SalDetailSrNo from TDS_DeductionDetails_" & Replace(strFY, "-", "_") & " where AssesseeNo=" & intTDSAssno.ToString & ""
        sda = New SqlDataAdapter(strsql, cnTDS)
        Dim dtTDSDeductionDetails As New DataTable
        sda.Fill(dtTDSDeductionDetails)
        ' Each quarter's sub-query sums the original-return figures per PAN for Q4, Q3, Q2 and Q1.
        ' A PAN can therefore appear in up to four result rows, which are added together into
        ' column 63 further down.
        strsql = "select PAN,Sum(AmountPaid) as AmtPaid , Sum(TotalTDSDeducted)as TotalTaxDeducted, sum(TotalTDSDeposited) As TotalTaxDeposited from TDS_Form24QTDS_" & Replace(strFY, "-", "_").ToString & "_Q4 where AssesseeNo=" & intTDSAssno.ToString & " and ReturnType='Original' " & _
                                        " group by PAN union " & _
                                         "select PAN,Sum(AmountPaid) as AmtPaid , Sum(TotalTDSDeducted)as TotalTaxDeducted, sum(TotalTDSDeposited) As TotalTaxDeposited from TDS_Form24QTDS_" & Replace(strFY, "-", "_").ToString & "_Q3 where AssesseeNo=" & intTDSAssno.ToString & " and ReturnType='Original' " & _
                                        "group by PAN union " & _
                                        "select PAN,Sum(AmountPaid) as AmtPaid , Sum(TotalTDSDeducted)as TotalTaxDeducted, sum(TotalTDSDeposited) As TotalTaxDeposited from TDS_Form24QTDS_" & Replace(strFY, "-", "_").ToString & "_Q2 where AssesseeNo=" & intTDSAssno.ToString & " and ReturnType='Original' " & _
                                        "group by PAN union " & _
                                        "select PAN,Sum(AmountPaid) as AmtPaid , Sum(TotalTDSDeducted)as TotalTaxDeducted, sum(TotalTDSDeposited) As TotalTaxDeposited from TDS_Form24QTDS_" & Replace(strFY, "-", "_").ToString & "_Q1 where AssesseeNo=" & intTDSAssno.ToString & " and ReturnType='Original'" & _
                                        " group by PAN"
        If cnTDS.State = ConnectionState.Closed Then cnTDS.Open()
        sda = New SqlDataAdapter(strsql, cnTDS)
        Dim dt As New DataTable
        sda.Fill(dt)
        ' This reader drives the fill: each row it returns becomes spreadsheet row n, starting
        ' from row 0.
        strsql = "select PAN,EmployeeName,IncomeChargeableSalary,OtherIncome,SrNo from TDS_Form24QSalary_" & Replace(strFY, "-", "_") & " where AssesseeNo=" & intTDSAssno.ToString & ""
        cmd = New SqlCommand(strsql, cnTDS)
        drTDS = cmd.ExecuteReader()
        If drTDS.HasRows = True Then
            Dim n As Short = 0
            Dim i As Short
            While drTDS.Read()
                ' A row is added once n reaches the sheet's last row, so one spare row always
                ' stays below the data. For example, with RowCount 3, rows 0 and 1 need no growth,
                ' and at n=2 RowCount becomes 4.
                If n < sprITR_Sheet1.RowCount - 1 Then
                Else
                    sprITR_Sheet1.RowCount += 1
                End If
                sprITR_Sheet1.Cells(n, 5).Text = drTDS("PAN").ToString
                ' Splits the name on single spaces. "A B C" fills columns 2, 3 and 4. "A B" fills
                ' columns 2 and 4. A single word goes whole into column 4. Words after the third
                ' are not written anywhere.
                Dim strArrayName() As String = drTDS("EmployeeName").ToString.Split(New Char() {" "c}, StringSplitOptions.None)
                If strArrayName.Length > 1 Then
                    sprITR_Sheet1.Cells(n, 2).Text = strArrayName(0).ToString
                    If strArrayName.Length > 2 Then
                        sprITR_Sheet1.Cells(n, 3).Text = strArrayName(1).ToString
                        sprITR_Sheet1.Cells(n, 4).Text = strArrayName(2).ToString
                    Else
                        sprITR_Sheet1.Cells(n, 4).Text = strArrayName(1).ToString
                    End If
                Else
                    sprITR_Sheet1.Cells(n, 4).Text = drTDS("EmployeeName").ToString
                End If
                ' Chargeable salary goes into column 27 and is copied as a number into column 68.
                sprITR_Sheet1.Cells(n, 27).Text = Val(drTDS("IncomeChargeableSalary").ToString)
                sprITR_Sheet1.Cells(n, 68).Value = Val(sprITR_Sheet1.Cells(n, 27).Value)
                ' The sign decides the column: negative other income goes to column 28 and zero or
                ' positive goes to column 29.
                If Val(drTDS("OtherIncome").ToString) < 0 Then
                    sprITR_Sheet1.Cells(n, 28).Text = Val(drTDS("OtherIncome").ToString)
                Else
                    sprITR_Sheet1.Cells(n, 29).Text = Val(drTDS("OtherIncome").ToString)
                End If
                ' Column 30 holds the rounded sum of columns 27, 28 and 29. Whichever of 28 or 29
                ' was not written for this employee contributes its existing value, or 0 when Val
                ' reads an empty cell.
                sprITR_Sheet1.Cells(n, 30).Value = RoundNumberToNearest10(Val(sprITR_Sheet1.Cells(n, 27).Value) + Val(sprITR_Sheet1.Cells(n, 28).Value) + Val(sprITR_Sheet1.Cells(n, 29).Value))
                sprITR_Sheet1.Cells(n, 66).Text = strdeducteetan
                sprITR_Sheet1.Cells(n, 67).Text = strName
                sprITR_Sheet1.Cells(n, 70).Text = drTDS("EmployeeName").ToString
                ' Deductee details are looked up only when the PAN text is at least 10 characters
                ' long. Only the first matching row is used.
                If dtTDSDeducteeDetails.Rows.Count > 0 And Len(sprITR_Sheet1.Cells(n, 5).Text) >= 10 Then
                    Dim drT() As DataRow
                    drT = dtTDSDeducteeDetails.Select("PAN ='" & sprITR_Sheet1.Cells(n, 5).Text & "'")
                    If drT.Length > 0 Then
                        sprITR_Sheet1.Cells(n, 6).Text = drT(0).Item("Sex").ToString
                        sprITR_Sheet1.Cells(n, 7).Text = drT(0).Item("DOB").ToString
                        sprITR_Sheet1.Cells(n, 9).Text = drT(0).Item("Address1").ToString
                        sprITR_Sheet1.Cells(n, 11).Text = drT(0).Item("Address2").ToString
                        sprITR_Sheet1.Cells(n, 12).Text = drT(0).Item("Address3").ToString
                        sprITR_Sheet1.Cells(n, 15).Text = drT(0).Item("Pin").ToString
                        sprITR_Sheet1.Cells(n, 16).Text = drT(0).Item("EmailId").ToString
                        sprITR_Sheet1.Cells(n, 19).Text = drT(0).Item("ContactNo").ToString
                    End If
                End If
                If dtTDSDeductionDetails.Rows.Count > 0 Then
                    Dim drc() As DataRow
                    ' Salary serial numbers and deduction serial numbers are offset by one. For
                    ' example, a salary row with SrNo 5 picks up the deductions stored under
                    ' SalDetailSrNo 4.
                    drc = dtTDSDeductionDetails.Select("SalDetailSrNo=" & (Val(drTDS("SrNo").ToString) - 1).ToString)
                    For i = 0 To drc.Length - 1
                        ' Each recognised section adds its amount onto its own column, between 32
                        ' and 48, so several entries for one section accumulate. Any section not
                        ' listed here is added into column 31.
                        Select Case drc(i).Item("SectionID").ToString
                            Case "80CCC"
                                sprITR_Sheet1.Cells(n, 32).Value = Val(sprITR_Sheet1.Cells(n, 32).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80CCD(1)"
                                sprITR_Sheet1.Cells(n, 33).Value = Val(sprITR_Sheet1.Cells(n, 33).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80CCD(2)"
                                sprITR_Sheet1.Cells(n, 35).Value = Val(sprITR_Sheet1.Cells(n, 35).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80CCD(1B)"
                                sprITR_Sheet1.Cells(n, 34).Value = Val(sprITR_Sheet1.Cells(n, 34).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80CCG"
                                sprITR_Sheet1.Cells(n, 36).Value = Val(sprITR_Sheet1.Cells(n, 36).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80D"
                                sprITR_Sheet1.Cells(n, 37).Value = Val(sprITR_Sheet1.Cells(n, 37).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80DD"
                                sprITR_Sheet1.Cells(n, 38).Value = Val(sprITR_Sheet1.Cells(n, 38).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80DDB"
                                sprITR_Sheet1.Cells(n, 39).Value = Val(sprITR_Sheet1.Cells(n, 39).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80E"
                                sprITR_Sheet1.Cells(n, 40).Value = Val(sprITR_Sheet1.Cells(n, 40).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80G"
                                sprITR_Sheet1.Cells(n, 41).Value = Val(sprITR_Sheet1.Cells(n, 41).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80GG"
                                sprITR_Sheet1.Cells(n, 42).Value = Val(sprITR_Sheet1.Cells(n, 42).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80GGA"
                                sprITR_Sheet1.Cells(n, 43).Value = Val(sprITR_Sheet1.Cells(n, 43).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80GGC"
                                sprITR_Sheet1.Cells(n, 44).Value = Val(sprITR_Sheet1.Cells(n, 44).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80RRB"
                                sprITR_Sheet1.Cells(n, 45).Value = Val(sprITR_Sheet1.Cells(n, 45).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80QQB"
                                sprITR_Sheet1.Cells(n, 46).Value = Val(sprITR_Sheet1.Cells(n, 46).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80TTA"
                                sprITR_Sheet1.Cells(n, 47).Value = Val(sprITR_Sheet1.Cells(n, 47).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                            Case "80U"
                                sprITR_Sheet1.Cells(n, 48).Value = Val(sprITR_Sheet1.Cells(n, 48).Value) + Val(drc(i).Item("DeductibleAmount").ToString)

                            Case Else
                                sprITR_Sheet1.Cells(n, 31).Value = Val(sprITR_Sheet1.Cells(n, 31).Value) + Val(drc(i).Item("DeductibleAmount").ToString)
                        End Select
                    Next i
                End If
                ' Adds TotalTaxDeposited from every quarter row for this PAN into column 63.
                If dt.Rows.Count > 0 Then
                    Dim drTaxRows() As DataRow
                    drTaxRows = dt.Select("PAN ='" & drTDS("PAN").ToString & "'")
                    If drTaxRows.Length > 0 Then
                        Dim j As Short = 0
                        For j = 0 To drTaxRows.Length - 1
                            sprITR_Sheet1.Cells(n, 63).Value = Val(sprITR_Sheet1.Cells(n, 63).Value) + Val(drTaxRows(j).Item("TotalTaxDeposited").ToString)

                        Next
                    End If
                End If
                ' Stamps today's date as text in day/month/year form.
                sprITR_Sheet1.Cells(n, 73).Value = Format(Date.Now, "dd/MM/yyyy")
                ' Runs only after income, deductions and tax deposited are in place for row n. The
                ' status test below reads columns 64 and 65 after this call, so the order of these
                ' steps matters.
                SalaryTaxCalculation(n)
                sprITR_Sheet1.Cells(n, 22).Text = "Others"
                sprITR_Sheet1.Cells(n, 23).Text = "11-On or Before due date 139(1)"
                sprITR_Sheet1.Cells(n, 24).Text = "Original"
                sprITR_Sheet1.Cells(n, 25).Text = "Resident"
                ' A payable amount in column 64 takes precedence over a refund in column 65. When
                ' neither is above zero, the row is marked as a nil return.
                If Val(sprITR_Sheet1.Cells(n, 64).Value) > 0 Then
                    sprITR_Sheet1.Cells(n, 26).Text = "Tax Payable"
                ElseIf Val(sprITR_Sheet1.Cells(n, 65).Value) > 0 Then
                    sprITR_Sheet1.Cells(n, 26).Text = "Tax Refundable"
                Else
                    sprITR_Sheet1.Cells(n, 26).Text = "Nil Return"
                End If
                n = n + 1
            End While
        End If
        ' Closes the salary reader. cnTDS itself is left open at the end of the method.
        drTDS.Close()
    End Sub
    ''' <summary>
    ''' Classifies a date of birth against 1 April of the given year and returns a category label.
    ''' Returning early from this String function yields Nothing, and the final branch returns an
    ''' empty string when no category applies. The year text is compared as a string, so "2013"
    ''' &gt;= "2012" enables the 80 and 60-year rules, and earlier years use a single 65-year rule.
    ''' For example, with year "2013", a birth date before 01/04/1933 gives "V.Senior Citizen".
    ''' </summary>
    Public Shared Function CheckSeniorCitizen(ByVal strAssesseementYear As String, ByVal strDate As String) As String

        ' Catches an unfilled masked date before it reaches the date parsing.
        If strDate = "  /  /" Then
            Exit Function
        End If
        ' The cut-off is built by appending the year text to "01/04/". DateValue reads that text
        ' using the current culture's day and month order, and the result is stored as a string
        ' and converted back inside each DateAdd.
        Dim dtAYBear As String = DateValue("01/04/" & strAssesseementYear)
        If Not IsDate(strDate) Then
            Exit Function
        End If
        Dim DOB As Date = Date.Parse(strDate)
        If DOB < DateAdd("yyyy", -80, dtAYBear) And Strings.Left(strAssesseementYear, 4) >= "2012" Then
            Return "V.Senior Citizen"
        ElseIf DOB < DateAdd("yyyy", -60, dtAYBear) And Strings.Left(strAssesseementYear, 4) >= "2012" Then
            Return "Senior Citizen"
        ElseIf DOB < DateAdd("yyyy", -65, dtAYBear) Then
            Return "Senior Citizen"

        ElseIf DOB > DateAdd("yyyy", -18, dtAYBear) Then
            Return "Minor"
        Else
            Return ""
        End If

    End Function

End Class
