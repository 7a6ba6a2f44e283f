' Saves the income-tax deductions entered on one of four return forms for one assessee and
' assessment year, replacing the rows that assessee and year already had. A single private routine
' does the work. It first clears the Deduction and Investment80CCE rows. Then, depending on the
' form code, it reads either a deduction grid (forms 1, 3 and 4) or a set of per-section text
' boxes (form 2), and writes Deduction, Investment80CCE and Deduction80D rows. It relies on
' members shared across the class: the strsql buffer, the strAY year text, the cnTPIT connection,
' and the RunSql, GetTable, UpdateDataSet and DeductionText helpers.
Imports System.Data.SqlClient
Partial Public Class clsSaveData


    ''' <summary>
    ''' ITRName picks the form: "1", "2", "3" or "4". lnAssNo is the assessee key; it is sent as
    ''' text to every statement and paired with the class-level strAY. Any other ITRName runs only
    ''' the two deletes below. That leaves the assessee and year with no Deduction or
    ''' Investment80CCE rows, while their Deduction80D rows stay untouched.
    ''' </summary>
    Private Sub SaveDeductionVIA2019(ByVal ITRName As String, ByVal lnAssNo As Long)

        ' Clearing first gives the save replace semantics, so saving the same assessee and year
        ' again rewrites the rows instead of adding duplicates. This delete has to stay ahead of
        ' every insert below, including the DataTable rows built for form 2; otherwise freshly
        ' written rows would be removed.
        strsql = "Delete from Deduction where AssesseeNo='" & lnAssNo.ToString & "' " & _
                " and AY='" & strAY.ToString & "'"
        RunSql(strsql)

        ' Investment80CCE is cleared for the same reason. The branches below add one line per
        ' investment amount, so without this delete each save would append another copy of every
        ' line.
        strsql = "Delete from Investment80CCE where AssesseeNo='" & lnAssNo.ToString & "' " & _
" and AY='" & strAY.ToString & "'"
        RunSql(strsql)

        Dim i As Short
        ' Reused for every parameterised statement in the method. A new SqlCommand is built before
        ' each insert, so parameters from one insert never carry over to the next.
        Dim cmd As SqlCommand
        ' Holds the label for the row being written. Most rows take it from DeductionText, and the
        ' part after its first hyphen goes into the short strDeduction column.
        Dim strDeductionDesc As String

        ' Running total of the 80CCC, 80CCDEmployeeOrSE and 80C grid amounts met so far. As a
        ' local Double it starts at 0, and only one Case branch runs per call, so the total covers
        ' a single form.
        Dim dbl80CCEGross As Double

        ' The form code decides where the figures come from. Forms 1, 4 and 3 share a
        ' line-for-line identical body that reads a deduction grid; form 2 reads named text boxes,
        ' one pair per section.
        Select Case ITRName

            Case "1"
                ' Every control reference in this block resolves against frmITR1_19: the deduction
                ' grid, the total 80D box, and the three premium amount and type controls.
                With frmITR1_19

                    ' Walks the grid from row 0 to NonEmptyRowCount - 1. Column 0 holds the
                    ' section code compared below, column 1 the gross amount, column 2 the
                    ' deductible amount and column 3 free text. Rows are handled in grid order,
                    ' which matters for the 80C group total.
                    For i = 0 To .sprDeduction_Sheet1.NonEmptyRowCount - 1

                        ' Rows whose gross column reads as 0 are skipped; this covers blank cells,
                        ' because Val of empty text is 0. Any non-zero value passes, negatives
                        ' included. Val reads only a leading number, so a cell holding "1200abc"
                        ' counts as 1200.
                        If Val(.sprDeduction_Sheet1.Cells(i, 1).Value) <> 0 Then
                            Select Case .sprDeduction_Sheet1.Cells(i, 0).Text
                                ' These three codes form one group. Each gets its own
                                ' Investment80CCE line and adds to dbl80CCEGross, but only the 80C
                                ' code also produces a Deduction row.
                                Case "80CCC", "80CCDEmployeeOrSE", "80C"

                                    strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc," & _
                                            "InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                    ' The shared connection is opened only when it is not already
                                    ' open, and it stays open afterwards. The same check comes
                                    ' before each insert in the method, so every command can run
                                    ' whatever statement ran before it.
                                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                                    cmd = New SqlCommand(strsql, cnTPIT)
                                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                    cmd.Parameters.AddWithValue("AY", strAY)

                                    ' For 80C the investment line gets the fixed label Life
                                    ' Insurance Premia instead of the DeductionText label. The
                                    ' 80CCC and 80CCDEmployeeOrSE lines take their DeductionText
                                    ' labels.
                                    If .sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                        strDeductionDesc = "Life Insurance Premia"
                                    Else
                                        strDeductionDesc = DeductionText(.sprDeduction_Sheet1.Cells(i, 0).Text)
                                    End If

                                    cmd.Parameters.AddWithValue("InvestmentDesc", strDeductionDesc)
                                    cmd.Parameters.AddWithValue("InvestmentAmt", Val(.sprDeduction_Sheet1.Cells(i, 1).Value))
                                    cmd.ExecuteNonQuery()

                                    ' The total is added after the investment insert, so when the
                                    ' 80C row is reached the total already includes it. Example:
                                    ' 80CCC 20000 on row 0 and 80C 140000 on row 1 give 160000 at
                                    ' the 80C row.
                                    dbl80CCEGross = dbl80CCEGross + Val(.sprDeduction_Sheet1.Cells(i, 1).Value)

                                    ' The group's Deduction row is written when the 80C row is
                                    ' met, using the total gathered up to that point. Grid order
                                    ' therefore matters. With 80C 140000 on row 0 and 80CCC 20000
                                    ' on row 1, the Deduction row gets 140000, and the later 80CCC
                                    ' amount reaches only Investment80CCE. If no 80C row has a
                                    ' non-zero amount, no group Deduction row is written at all.
                                    If .sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                        strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) " & _
                                                "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                                        cmd = New SqlCommand(strsql, cnTPIT)
                                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmd.Parameters.AddWithValue("AY", strAY)

                                        strDeductionDesc = DeductionText(.sprDeduction_Sheet1.Cells(i, 0).Text)
                                        cmd.Parameters.AddWithValue("Deduction", strDeductionDesc)
                                        ' strDeduction keeps the text between the first and second
                                        ' hyphen. A label shaped "P-Q" yields "Q", "P-Q-R" also
                                        ' yields "Q", and "P-" yields an empty string. Labels with
                                        ' no hyphen are stored whole.
                                        If strDeductionDesc.Contains("-") Then
                                            cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc.Split("-")(1))
                                        Else
                                            cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc)
                                        End If
                                        cmd.Parameters.AddWithValue("DedGrossAmt", dbl80CCEGross)
                                        ' The deductible figure is the running gross capped at
                                        ' 150000. Example: 80CCC 20000 then 80C 140000 give gross
                                        ' 160000 and deductible 150000, while a gross of 90000 is
                                        ' stored as 90000 in both columns.
                                        cmd.Parameters.AddWithValue("DeductibleAmt", IIf(dbl80CCEGross > 150000, 150000, dbl80CCEGross))
                                        cmd.ExecuteNonQuery()
                                    End If


                                ' Every other code becomes one Deduction row. The gross comes from
                                ' column 1, the deductible from column 2, and column 3 goes into
                                ' DedOtherInfo. The deductible is taken exactly as the grid shows
                                ' it; this method applies no limit to it.
                                Case Else
                                    strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) " & _
                                        "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                                    cmd = New SqlCommand(strsql, cnTPIT)
                                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                    cmd.Parameters.AddWithValue("AY", strAY)

                                    strDeductionDesc = DeductionText(.sprDeduction_Sheet1.Cells(i, 0).Text)
                                    cmd.Parameters.AddWithValue("Deduction", strDeductionDesc)
                                    If strDeductionDesc.Contains("-") Then
                                        cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc.Split("-")(1))
                                    Else
                                        cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc)
                                    End If
                                    cmd.Parameters.AddWithValue("DedGrossAmt", Val(.sprDeduction_Sheet1.Cells(i, 1).Value))
                                    cmd.Parameters.AddWithValue("DeductibleAmt", Val(.sprDeduction_Sheet1.Cells(i, 2).Value))
                                    ' DedOtherInfo receives the cell's displayed Text rather than
                                    ' its Value, so it stores whatever formatting the grid shows.
                                    cmd.Parameters.AddWithValue("DedOtherInfo", .sprDeduction_Sheet1.Cells(i, 3).Text)
                                    cmd.ExecuteNonQuery()
                            End Select
                        End If

                    Next i

                    ' The 80D summary row comes from the total box, not from the grid. It is
                    ' written only when that total is positive, and the same total fills both
                    ' DedGrossAmt and DeductibleAmt.
                    If Val(.txtTotal80DDeduction.Text) > 0 Then
                        strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) " & _
                                "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)

                        ' The label is looked up with the literal code 80D, the same way the grid
                        ' rows are looked up with their column-0 code. It then gets the same
                        ' hyphen split.
                        strDeductionDesc = DeductionText("80D")
                        cmd.Parameters.AddWithValue("Deduction", strDeductionDesc)
                        If strDeductionDesc.Contains("-") Then
                            cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc.Split("-")(1))
                        Else
                            cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc)
                        End If
                        cmd.Parameters.AddWithValue("DedGrossAmt", Val(.txtTotal80DDeduction.Text))
                        cmd.Parameters.AddWithValue("DeductibleAmt", Val(.txtTotal80DDeduction.Text))
                        cmd.ExecuteNonQuery()

                    End If

                    ' Deduction80D is cleared here, inside the form branch, rather than with the
                    ' two deletes at the top. Its premium detail is therefore replaced only when a
                    ' known form code is saved. This delete must come before the three premium
                    ' inserts that follow.
                    strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "' " & _
                            " and AY='" & strAY.ToString & "'"
                    RunSql(strsql)

                    ' Each of the three premium boxes yields at most one Deduction80D row, and
                    ' only when its amount is positive. All three rows share the same Desc80D
                    ' text; the type picked in the matching combo box, stored as PremiumDesc, is
                    ' what tells them apart.
                    If Val(.txt80DHealth.Text) > 0 Then
                        strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) " & _
                                "values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                        cmd.Parameters.AddWithValue("PremiumDesc", .cbo80DHealth.Text)
                        cmd.Parameters.AddWithValue("PremiumAmt", Val(.txt80DHealth.Text))
                        cmd.ExecuteNonQuery()
                    End If

                    ' Medical expenditure amount with its own type combo box. It is skipped when
                    ' the box is blank, zero or negative.
                    If Val(.txt80DMedical.Text) > 0 Then
                        strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) " & _
                                "values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                        cmd.Parameters.AddWithValue("PremiumDesc", .cbo80DMedical.Text)
                        cmd.Parameters.AddWithValue("PremiumAmt", Val(.txt80DMedical.Text))
                        cmd.ExecuteNonQuery()
                    End If

                    ' Preventive check-up amount with its own type combo box. An empty box reads
                    ' as 0 and adds nothing.
                    If Val(.txt80DPreventive.Text) > 0 Then
                        strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) " & _
                                "values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                        cmd.Parameters.AddWithValue("PremiumDesc", .cbo80DPreventive.Text)
                        cmd.Parameters.AddWithValue("PremiumAmt", Val(.txt80DPreventive.Text))
                        cmd.ExecuteNonQuery()
                    End If

                End With

            ' Form 4 repeats the form 1 logic against frmITR4_19, which must expose controls with
            ' the same names. The three grid-based branches stay consistent only if they are
            ' edited together.
            Case "4"
                With frmITR4_19

                    ' Same column layout as form 1: code, gross, deductible, other info. Rows 0 to
                    ' NonEmptyRowCount - 1 are read.
                    For i = 0 To .sprDeduction_Sheet1.NonEmptyRowCount - 1

                        If Val(.sprDeduction_Sheet1.Cells(i, 1).Value) <> 0 Then
                            Select Case .sprDeduction_Sheet1.Cells(i, 0).Text
                                ' Only these three codes feed Investment80CCE and the group total.
                                ' Everything else falls through to the one-row-per-code branch.
                                Case "80CCC", "80CCDEmployeeOrSE", "80C"

                                    strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc," & _
                                            "InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                                    cmd = New SqlCommand(strsql, cnTPIT)
                                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                    cmd.Parameters.AddWithValue("AY", strAY)

                                    If .sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                        strDeductionDesc = "Life Insurance Premia"
                                    Else
                                        strDeductionDesc = DeductionText(.sprDeduction_Sheet1.Cells(i, 0).Text)
                                    End If

                                    cmd.Parameters.AddWithValue("InvestmentDesc", strDeductionDesc)
                                    cmd.Parameters.AddWithValue("InvestmentAmt", Val(.sprDeduction_Sheet1.Cells(i, 1).Value))
                                    cmd.ExecuteNonQuery()

                                    ' dbl80CCEGross is still 0 when this branch starts, because
                                    ' only one Case runs per call, so the form-4 group total
                                    ' starts fresh.
                                    dbl80CCEGross = dbl80CCEGross + Val(.sprDeduction_Sheet1.Cells(i, 1).Value)

                                    If .sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                        strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) " & _
                                                 "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                                        cmd = New SqlCommand(strsql, cnTPIT)
                                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmd.Parameters.AddWithValue("AY", strAY)

                                        strDeductionDesc = DeductionText(.sprDeduction_Sheet1.Cells(i, 0).Text)
                                        cmd.Parameters.AddWithValue("Deduction", strDeductionDesc)
                                        If strDeductionDesc.Contains("-") Then
                                            cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc.Split("-")(1))
                                        Else
                                            cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc)
                                        End If
                                        cmd.Parameters.AddWithValue("DedGrossAmt", dbl80CCEGross)
                                        ' Same 150000 cap on the accumulated group gross. A gross
                                        ' of exactly 150000 is kept as is, because the test is
                                        ' strictly greater than.
                                        cmd.Parameters.AddWithValue("DeductibleAmt", IIf(dbl80CCEGross > 150000, 150000, dbl80CCEGross))
                                        cmd.ExecuteNonQuery()
                                    End If


                                ' Remaining codes are saved as one row each, copying grid columns
                                ' 1 to 3 unchanged.
                                Case Else
                                    strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) " & _
                                           "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                                    cmd = New SqlCommand(strsql, cnTPIT)
                                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                    cmd.Parameters.AddWithValue("AY", strAY)

                                    strDeductionDesc = DeductionText(.sprDeduction_Sheet1.Cells(i, 0).Text)
                                    cmd.Parameters.AddWithValue("Deduction", strDeductionDesc)
                                    If strDeductionDesc.Contains("-") Then
                                        cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc.Split("-")(1))
                                    Else
                                        cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc)
                                    End If
                                    cmd.Parameters.AddWithValue("DedGrossAmt", Val(.sprDeduction_Sheet1.Cells(i, 1).Value))
                                    cmd.Parameters.AddWithValue("DeductibleAmt", Val(.sprDeduction_Sheet1.Cells(i, 2).Value))
                                    cmd.Parameters.AddWithValue("DedOtherInfo", .sprDeduction_Sheet1.Cells(i, 3).Text)
                                    cmd.ExecuteNonQuery()
                            End Select
                        End If

                    Next i

                    ' Form 4's summary 80D row. It is taken from the total box and written only
                    ' when that total is positive.
                    If Val(.txtTotal80DDeduction.Text) > 0 Then
                        strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) " & _
                                "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)

                        strDeductionDesc = DeductionText("80D")
                        cmd.Parameters.AddWithValue("Deduction", strDeductionDesc)
                        If strDeductionDesc.Contains("-") Then
                            cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc.Split("-")(1))
                        Else
                            cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc)
                        End If
                        cmd.Parameters.AddWithValue("DedGrossAmt", Val(.txtTotal80DDeduction.Text))
                        cmd.Parameters.AddWithValue("DeductibleAmt", Val(.txtTotal80DDeduction.Text))
                        cmd.ExecuteNonQuery()

                    End If

                    ' Clears the premium detail before the form-4 premium inserts. Running it
                    ' after the grid loop has no effect on the grid rows, which go to other
                    ' tables.
                    strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "' " & _
                           " and AY='" & strAY.ToString & "'"
                    RunSql(strsql)

                    ' Health insurance premium, with its type taken from cbo80DHealth.
                    If Val(.txt80DHealth.Text) > 0 Then
                        strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) " & _
                                "values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                        cmd.Parameters.AddWithValue("PremiumDesc", .cbo80DHealth.Text)
                        cmd.Parameters.AddWithValue("PremiumAmt", Val(.txt80DHealth.Text))
                        cmd.ExecuteNonQuery()
                    End If

                    If Val(.txt80DMedical.Text) > 0 Then
                        strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) " & _
                                "values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                        cmd.Parameters.AddWithValue("PremiumDesc", .cbo80DMedical.Text)
                        cmd.Parameters.AddWithValue("PremiumAmt", Val(.txt80DMedical.Text))
                        cmd.ExecuteNonQuery()
                    End If

                    If Val(.txt80DPreventive.Text) > 0 Then
                        strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) " & _
                                "values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                        cmd.Parameters.AddWithValue("PremiumDesc", .cbo80DPreventive.Text)
                        cmd.Parameters.AddWithValue("PremiumAmt", Val(.txt80DPreventive.Text))
                        cmd.ExecuteNonQuery()
                    End If

                End With

            ' Form 3 uses the same grid-driven body as forms 1 and 4, reading from frmITR3_19.
            Case "3"
                With frmITR3_19

                    For i = 0 To .sprDeduction_Sheet1.NonEmptyRowCount - 1

                        If Val(.sprDeduction_Sheet1.Cells(i, 1).Value) <> 0 Then
                            Select Case .sprDeduction_Sheet1.Cells(i, 0).Text
                                Case "80CCC", "80CCDEmployeeOrSE", "80C"

                                    strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc," & _
                                            "InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                                    cmd = New SqlCommand(strsql, cnTPIT)
                                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                    cmd.Parameters.AddWithValue("AY", strAY)

                                    If .sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                        strDeductionDesc = "Life Insurance Premia"
                                    Else
                                        strDeductionDesc = DeductionText(.sprDeduction_Sheet1.Cells(i, 0).Text)
                                    End If

                                    cmd.Parameters.AddWithValue("InvestmentDesc", strDeductionDesc)
                                    cmd.Parameters.AddWithValue("InvestmentAmt", Val(.sprDeduction_Sheet1.Cells(i, 1).Value))
                                    cmd.ExecuteNonQuery()

                                    ' Example for this form: rows 80CCDEmployeeOrSE 50000 then 80C
                                    ' 120000 bring the total to 170000 when the 80C row is
                                    ' processed.
                                    dbl80CCEGross = dbl80CCEGross + Val(.sprDeduction_Sheet1.Cells(i, 1).Value)

                                    If .sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                        strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) " & _
                                                   "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                                        cmd = New SqlCommand(strsql, cnTPIT)
                                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmd.Parameters.AddWithValue("AY", strAY)

                                        strDeductionDesc = DeductionText(.sprDeduction_Sheet1.Cells(i, 0).Text)
                                        cmd.Parameters.AddWithValue("Deduction", strDeductionDesc)
                                        If strDeductionDesc.Contains("-") Then
                                            cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc.Split("-")(1))
                                        Else
                                            cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc)
                                        End If
                                        cmd.Parameters.AddWithValue("DedGrossAmt", dbl80CCEGross)
                                        ' With the 170000 from that example, the Deduction row
                                        ' stores gross 170000 and deductible 150000.
                                        cmd.Parameters.AddWithValue("DeductibleAmt", IIf(dbl80CCEGross > 150000, 150000, dbl80CCEGross))
                                        cmd.ExecuteNonQuery()
                                    End If


                                ' Other sections produce one Deduction row per non-zero grid row,
                                ' with gross and deductible taken straight from columns 1 and 2.
                                Case Else
                                    strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) " & _
                                           "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                                    cmd = New SqlCommand(strsql, cnTPIT)
                                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                    cmd.Parameters.AddWithValue("AY", strAY)

                                    strDeductionDesc = DeductionText(.sprDeduction_Sheet1.Cells(i, 0).Text)
                                    cmd.Parameters.AddWithValue("Deduction", strDeductionDesc)
                                    If strDeductionDesc.Contains("-") Then
                                        cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc.Split("-")(1))
                                    Else
                                        cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc)
                                    End If
                                    cmd.Parameters.AddWithValue("DedGrossAmt", Val(.sprDeduction_Sheet1.Cells(i, 1).Value))
                                    cmd.Parameters.AddWithValue("DeductibleAmt", Val(.sprDeduction_Sheet1.Cells(i, 2).Value))
                                    cmd.Parameters.AddWithValue("DedOtherInfo", .sprDeduction_Sheet1.Cells(i, 3).Text)
                                    cmd.ExecuteNonQuery()
                            End Select
                        End If

                    Next i

                    ' Form 3's summary 80D row. Its label lookup and hyphen split match those of
                    ' the grid rows.
                    If Val(.txtTotal80DDeduction.Text) > 0 Then
                        strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) " & _
                                "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)

                        strDeductionDesc = DeductionText("80D")
                        cmd.Parameters.AddWithValue("Deduction", strDeductionDesc)
                        If strDeductionDesc.Contains("-") Then
                            cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc.Split("-")(1))
                        Else
                            cmd.Parameters.AddWithValue("strDeduction", strDeductionDesc)
                        End If
                        cmd.Parameters.AddWithValue("DedGrossAmt", Val(.txtTotal80DDeduction.Text))
                        cmd.Parameters.AddWithValue("DeductibleAmt", Val(.txtTotal80DDeduction.Text))
                        cmd.ExecuteNonQuery()

                    End If

                    ' Clears Deduction80D for this assessee and year before form 3 writes its
                    ' premium rows.
                    strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "' " & _
                           " and AY='" & strAY.ToString & "'"
                    RunSql(strsql)

                    If Val(.txt80DHealth.Text) > 0 Then
                        strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) " & _
                                "values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                        cmd.Parameters.AddWithValue("PremiumDesc", .cbo80DHealth.Text)
                        cmd.Parameters.AddWithValue("PremiumAmt", Val(.txt80DHealth.Text))
                        cmd.ExecuteNonQuery()
                    End If

                    If Val(.txt80DMedical.Text) > 0 Then
                        strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) " & _
                                "values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                        cmd.Parameters.AddWithValue("PremiumDesc", .cbo80DMedical.Text)
                        cmd.Parameters.AddWithValue("PremiumAmt", Val(.txt80DMedical.Text))
                        cmd.ExecuteNonQuery()
                    End If

                    ' Each premium insert tests its own amount, so any subset of the three may be
                    ' stored.
                    If Val(.txt80DPreventive.Text) > 0 Then
                        strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) " & _
                                "values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                        cmd.Parameters.AddWithValue("PremiumDesc", .cbo80DPreventive.Text)
                        cmd.Parameters.AddWithValue("PremiumAmt", Val(.txt80DPreventive.Text))
                        cmd.ExecuteNonQuery()
                    End If

                End With

            ' Form 2 has no deduction grid; each section has its own amount and allowable text
            ' boxes. Deduction rows are collected in a DataTable and handed over in one call. The
            ' Investment80CCE and Deduction80D rows are inserted directly afterwards.
            Case "2"
                With frmITR2_19
                    ' Uses the same filter as the delete at the top and runs after it, so the
                    ' table is fetched mainly for its column layout. strsql keeps this text until
                    ' UpdateDataSet, which receives it together with the table.
                    strsql = "Select * from Deduction where AssesseeNo='" & lnAssNo.ToString & "' " & _
                            " and AY='" & strAY.ToString & "'"
                    Dim dt As DataTable = GetTable(strsql)
                    Dim dr As DataRow

                    ' The combined 80C row is added only when the 80C amount itself is positive.
                    ' 80CCC or 80CCD(1) amounts on their own do not create it, although they still
                    ' get Investment80CCE lines further down.
                    If Val(.txt80CAmt.Text) > 0 Then

                        ' NewRow gives a detached row carrying the table's columns. It becomes
                        ' part of the table only when Rows.Add runs.
                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80C")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80CAmt.Text) + Val(.txt80CCCAmt.Text) + Val(.txt80CCD1EmployeeAllowable.Text)
                        ' The deductible is the sum of the three allowable boxes for 80C, 80CCC
                        ' and 80CCD(1); for example, 100000 + 30000 + 20000 = 150000. No 150000
                        ' cap is applied in this branch, so any limit has to be reflected in those
                        ' boxes already.
                        dr("DeductibleAmt") = Val(.txt80CAllowable.Text) + Val(.txt80CCCAllowable.Text) + Val(.txt80CCD1EmployeeAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    ' Each remaining section follows the same pattern. A row is added only when
                    ' its amount box is positive, with the gross taken from the amount box and the
                    ' deductible from the matching allowable box.
                    If Val(.txt80CCD1BAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80CCD1B")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80CCD1BAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80CCD1BAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    ' The employer contribution is looked up with the code 80CCDEmployer, a
                    ' different code from the employee code the grid forms use.
                    If Val(.txt80CCD2EmployerAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80CCDEmployer")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80CCD2EmployerAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80CCD2EmployerAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    If Val(.txt80CCGAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80CCG")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80CCGAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80CCGAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    ' Any one of the three 80D amounts being positive creates a single 80D row.
                    ' Example: health 25000, medical 0 and preventive 5000 give a gross of 30000,
                    ' while the deductible is copied from txt80DAllowable as entered.
                    If Val(.txt80DHealthInsuranceAmt.Text) > 0 Or _
                        Val(.txt80DMedicalExpenditureAmt.Text) > 0 Or _
                        Val(.txt80DPreventiveHealthCheckupAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80D")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If

                        dr("DedGrossAmt") = Val(.txt80DHealthInsuranceAmt.Text) + Val(.txt80DMedicalExpenditureAmt.Text) + Val(.txt80DPreventiveHealthCheckupAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80DAllowable.Text)

                        dt.Rows.Add(dr)

                    End If

                    ' The sections from 80DD through 80U below each add their row independently.
                    ' Their order affects only the order in which rows join the table.
                    If Val(.txt80DDAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80DD")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80DDAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80DDAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    If Val(.txt80DDBAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80DDB")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80DDBAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80DDBAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    ' A blank allowable box reads as 0, so a positive amount with an empty
                    ' allowable box stores a deductible of 0.
                    If Val(.txt80EAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80E")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80EAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80EAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    If Val(.txt80EEAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80EE")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80EEAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80EEAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    If Val(.txt80GAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80G")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80GAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80GAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    If Val(.txt80GGAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80GG")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80GGAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80GGAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    If Val(.txt80GGAAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80GGA")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80GGAAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80GGAAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    If Val(.txt80GGCAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80GGC")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80GGCAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80GGCAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    If Val(.txt80QQBAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80QQB")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80QQBAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80QQBAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    If Val(.txt80RRBAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80RRB")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80RRBAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80RRBAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    ' The 80TTA amount and allowable values are copied as typed; this method does
                    ' not relate the two.
                    If Val(.txt80TTAAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80TTA")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80TTAAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80TTAAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    ' Last section. After it, the table holds one new row for each section whose
                    ' amount was positive.
                    If Val(.txt80UAmt.Text) > 0 Then

                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY

                        strDeductionDesc = DeductionText("80U")
                        dr("Deduction") = strDeductionDesc
                        If strDeductionDesc.Contains("-") Then
                            dr("strDeduction") = strDeductionDesc.Split("-")(1)
                        Else
                            dr("strDeduction") = strDeductionDesc
                        End If
                        dr("DedGrossAmt") = Val(.txt80UAmt.Text)
                        dr("DeductibleAmt") = Val(.txt80UAllowable.Text)

                        dt.Rows.Add(dr)
                    End If

                    ' Until this call the rows added above exist only in the DataTable. It
                    ' receives the original select text together with the table. The
                    ' Investment80CCE and Deduction80D writes below do not depend on it and run
                    ' afterwards.
                    UpdateDataSet(strsql, dt)

                    ' Form 2's Investment80CCE lines depend only on the amount boxes, each with a
                    ' fixed description. So a positive 80CCC or 80CCD(1) amount is recorded here
                    ' even when no 80C Deduction row was added.
                    If Val(.txt80CAmt.Text) > 0 Then
                        strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc," & _
                                "InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("InvestmentDesc", "Life Insurance Premia")
                        cmd.Parameters.AddWithValue("InvestmentAmt", Val(.txt80CAmt.Text))
                        cmd.ExecuteNonQuery()
                    End If

                    If Val(.txt80CCCAmt.Text) > 0 Then
                        strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc," & _
                                "InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("InvestmentDesc", "Contribution to Pension Funds u/s 80CCC")
                        cmd.Parameters.AddWithValue("InvestmentAmt", Val(.txt80CCCAmt.Text))
                        cmd.ExecuteNonQuery()
                    End If

                    ' Third investment line, skipped when its amount is not positive, like the two
                    ' before it.
                    If Val(.txt80CCD1EmployeeAmt.Text) > 0 Then
                        strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc," & _
                                "InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("InvestmentDesc", "Employees Contribution to New Pension Scheme u/s 80CCD(1)")
                        cmd.Parameters.AddWithValue("InvestmentAmt", Val(.txt80CCD1EmployeeAmt.Text))
                        cmd.ExecuteNonQuery()
                    End If

                    ' Deduction80D is cleared only now, after the Deduction rows have been handed
                    ' over and just before the premium rows are written.
                    strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "' " & _
                           " and AY='" & strAY.ToString & "'"
                    RunSql(strsql)

                    ' The premium rows follow the three amounts summed into the 80D Deduction row
                    ' above. Each is labelled by its own type combo box.
                    If Val(.txt80DHealthInsuranceAmt.Text) > 0 Then
                        strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) " & _
                                "values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                        cmd.Parameters.AddWithValue("PremiumDesc", .cbo80DHealthInsuranceType.Text)
                        cmd.Parameters.AddWithValue("PremiumAmt", Val(.txt80DHealthInsuranceAmt.Text))
                        cmd.ExecuteNonQuery()
                    End If

                    If Val(.txt80DMedicalExpenditureAmt.Text) > 0 Then
                        strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) " & _
                                "values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                        cmd.Parameters.AddWithValue("PremiumDesc", .cbo80DMedicalExpenditureType.Text)
                        cmd.Parameters.AddWithValue("PremiumAmt", Val(.txt80DMedicalExpenditureAmt.Text))
                        cmd.ExecuteNonQuery()
                    End If

                    ' A positive preventive check-up amount adds its row whether or not the other
                    ' two amounts were entered.
                    If Val(.txt80DPreventiveHealthCheckupAmt.Text) > 0 Then
                        strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) " & _
                                "values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                        cmd.Parameters.AddWithValue("PremiumDesc", .cbo80DPreventiveHealthCheckupType.Text)
                        cmd.Parameters.AddWithValue("PremiumAmt", Val(.txt80DPreventiveHealthCheckupAmt.Text))
                        cmd.ExecuteNonQuery()
                    End If

                End With

        End Select

    End Sub


End Class
