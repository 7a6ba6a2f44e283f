' Replaces the deduction data for one assessee and assessment year in the MySQL tables Deduction
' and Investment80CCE, and for two form codes in Deduction80D. The key is the assessee number plus
' the shared field strAY. SaveDeductionVIA2020 first deletes the existing rows, then branches on a
' form code. Codes "1", "4" and "3" read a spreadsheet grid, and code "2" reads fixed text boxes;
' either way the values are inserted as fresh rows. Every statement runs on the shared connection
' cnTPITMysql, opened on demand, and takes its SQL text from the shared field strsql. Option
' Strict Off lets untyped grid cell values and the Object returned by IIf go into parameters and
' DataRow fields without explicit conversion.
Option Strict Off
Option Explicit On
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' Saves by deleting and then inserting, so a repeated save replaces the earlier rows instead
    ''' of adding to them. ITRName selects the source form. Any value other than "1", "2", "3" or
    ''' "4" still runs the two deletes and inserts nothing. The steps run as separate statements, so
    ''' an exception partway through leaves the deleted rows gone and only the rows inserted before
    ''' the failure in place.
    ''' </summary>
    Private Sub SaveDeductionVIA2020(ByVal ITRName As String, ByVal lnAssNo As Long)

        ' Clearing this key's Deduction rows before any insert is what makes each save a full
        ' replacement; without it, every save would stack another copy of the same deductions for
        ' this assessee and year.
        strsql = "Delete from Deduction where AssesseeNo=@AssesseeNo  and AY=@AY"
        ' The empty Then branch means Open is called only when the connection is not already open.
        ' The same guard comes before every command below, so the method works whether or not the
        ' caller left cnTPITMysql open. Nothing here closes it.
        If cnTPITMysql.State = ConnectionState.Open Then
        Else
            cnTPITMysql.Open()
        End If
        Dim cmdDelete As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
        ' Both keys are bound as strings, so an assessee number of 1234 is sent as "1234". Every
        ' statement in this method uses the same conversion, so the deletes and inserts address
        ' the same key.
        cmdDelete.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
        cmdDelete.Parameters.AddWithValue("AY", strAY.ToString)
        cmdDelete.ExecuteNonQuery()

        ' Investment80CCE receives one row per investment item below, so it is cleared under the
        ' same key. That keeps its item rows in step with the combined row rebuilt in Deduction.
        strsql = "Delete from Investment80CCE where AssesseeNo=@AssesseeNo  and AY=@AY"
        If cnTPITMysql.State = ConnectionState.Open Then
        Else
            cnTPITMysql.Open()
        End If
        cmdDelete = New MySqlCommand(strsql, cnTPITMysql)
        cmdDelete.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
        cmdDelete.Parameters.AddWithValue("AY", strAY.ToString)
        cmdDelete.ExecuteNonQuery()

        ' Holds either a DeductionText result or a fixed label. It is reassigned before each use,
        ' so no text carries over from one row to the next.
        Dim strDeduction As String
        ' Starts at zero and is added to only by the grid branches. It accumulates the amounts of
        ' the 80CCC, 80CCDEmployeeOrSE and 80C rows met so far, for the combined 80C Deduction
        ' row.
        Dim dblInvestment As Double
        ' Codes "1", "4" and "3" follow one grid pattern over frmITR1_20, frmITR4_20 and
        ' frmITR3_19. Code "2" reads named text boxes on frmITR2_19 and writes Deduction through a
        ' DataTable instead.
        Select Case ITRName
            Case "1"
                ' NonEmptyRowCount bounds the loop, so rows below the last non-empty one are never
                ' read; an empty sheet gives an upper bound of -1 and the body never runs. The
                ' inserts show the column layout: column 0 holds the deduction code, 1 the gross
                ' amount, 2 the deductible amount and 3 the extra text.
                For i As Short = 0 To frmITR1_20.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    ' Val returns 0 for blank or non-numeric text, so such rows are skipped
                    ' entirely. A negative amount is nonzero and is still saved.
                    If Val(frmITR1_20.sprDeduction_Sheet1.Cells(i, 1).Value) <> 0 Then
                        Select Case frmITR1_20.sprDeduction_Sheet1.Cells(i, 0).Text
                            ' These three codes are investment items. Each gets its own
                            ' Investment80CCE row and adds to dblInvestment. Only the "80C" row
                            ' also writes the combined Deduction row.
                            Case "80CCC", "80CCDEmployeeOrSE", "80C"
                                strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                If cnTPITMysql.State = ConnectionState.Open Then
                                Else
                                    cnTPITMysql.Open()
                                End If
                                Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                                cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                                ' The "80C" item is stored under the fixed label "Life Insurance
                                ' Premia". The other two codes take their description from
                                ' DeductionText.
                                If frmITR1_20.sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                    strDeduction = "Life Insurance Premia"
                                Else
                                    strDeduction = DeductionText(frmITR1_20.sprDeduction_Sheet1.Cells(i, 0).Text)
                                End If
                                cmdBankAccount.Parameters.AddWithValue("InvestmentDesc", strDeduction)
                                ' Val is applied again to the cell, so the stored amount is the
                                ' same number that passed the nonzero test above.
                                cmdBankAccount.Parameters.AddWithValue("InvestmentAmt", Val(frmITR1_20.sprDeduction_Sheet1.Cells(i, 1).Value))
                                cmdBankAccount.ExecuteNonQuery()
                                ' The running total covers only the investment rows at or above
                                ' the current row. Example: 80CCC at 20000 followed by 80C at
                                ' 140000 gives 160000 when the 80C row is reached. If 80C came
                                ' first, its Deduction row would see only 140000, and later rows
                                ' would not be added to it.
                                dblInvestment = dblInvestment + Val(frmITR1_20.sprDeduction_Sheet1.Cells(i, 1).Value)
                                ' The combined Deduction row is written once, at the 80C row. If
                                ' the grid has no nonzero 80C row, no Deduction row is written for
                                ' this group, even when 80CCC or 80CCDEmployeeOrSE rows went to
                                ' Investment80CCE.
                                If frmITR1_20.sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                    strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                    If cnTPITMysql.State = ConnectionState.Open Then
                                    Else
                                        cnTPITMysql.Open()
                                    End If
                                    ' Reassigning cmdBankAccount drops the Investment80CCE
                                    ' command, which has already run. The new command is a
                                    ' six-column insert without DedOtherInfo.
                                    cmdBankAccount = New MySqlCommand(strsql, cnTPITMysql)
                                    cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                    cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                                    ' The Deduction column gets the full DeductionText for "80C".
                                    ' The Investment80CCE row above used the fixed label instead.
                                    strDeduction = DeductionText(frmITR1_20.sprDeduction_Sheet1.Cells(i, 0).Text)
                                    cmdBankAccount.Parameters.AddWithValue("Deduction", strDeduction)
                                    ' When the description contains a hyphen, strDeduction stores
                                    ' the piece after the first hyphen. "A-B" gives "B", and
                                    ' "A-B-C" also gives "B", because Split index 1 ends at the
                                    ' second hyphen. Without a hyphen, the whole text is stored.
                                    If strDeduction.Contains("-") Then
                                        cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                                    Else
                                        cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction)
                                    End If
                                    ' The gross amount is the running total so far, not the 80C
                                    ' cell alone. With 80CCC at 20000 above 80C at 140000,
                                    ' DedGrossAmt is 160000.
                                    cmdBankAccount.Parameters.AddWithValue("DedGrossAmt", dblInvestment)
                                    ' DeductibleAmt is the running total capped at 150000: a total
                                    ' of 160000 stores 150000, and 120000 stores 120000. IIf
                                    ' evaluates both arms and returns Object, which Option Strict
                                    ' Off accepts as a parameter value.
                                    cmdBankAccount.Parameters.AddWithValue("DeductibleAmt", IIf(dblInvestment > 150000, 150000, dblInvestment))
                                    cmdBankAccount.ExecuteNonQuery()
                                End If

                            ' Every other nonzero code gets one Deduction row built from its own
                            ' cells. The gross and deductible amounts are stored as entered, with
                            ' no total or cap applied.
                            Case Else
                                strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                                If cnTPITMysql.State = ConnectionState.Open Then
                                Else
                                    cnTPITMysql.Open()
                                End If
                                ' A separate cmdBankAccount is declared in each Case block. The
                                ' names do not clash because each Dim is scoped to its own block.
                                Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                                cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                                strDeduction = DeductionText(frmITR1_20.sprDeduction_Sheet1.Cells(i, 0).Text)
                                cmdBankAccount.Parameters.AddWithValue("Deduction", strDeduction)
                                If strDeduction.Contains("-") Then
                                    cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                                Else
                                    cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction)
                                End If
                                cmdBankAccount.Parameters.AddWithValue("DedGrossAmt", Val(frmITR1_20.sprDeduction_Sheet1.Cells(i, 1).Value))
                                ' DeductibleAmt comes from column 2 independently of column 1, so
                                ' the row's nonzero test on column 1 does not require a deductible
                                ' figure.
                                cmdBankAccount.Parameters.AddWithValue("DeductibleAmt", Val(frmITR1_20.sprDeduction_Sheet1.Cells(i, 2).Value))
                                ' DedOtherInfo takes the cell's Text rather than its Value, so
                                ' column 3 is stored as its displayed text.
                                cmdBankAccount.Parameters.AddWithValue("DedOtherInfo", frmITR1_20.sprDeduction_Sheet1.Cells(i, 3).Text)
                                cmdBankAccount.ExecuteNonQuery()
                        End Select

                    End If
                Next

            ' Same sequence as code "1", reading frmITR4_20. dblInvestment cannot mix figures from
            ' different forms, because only one Case runs per call.
            Case "4"
                For i As Short = 0 To frmITR4_20.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    ' Rows whose column 1 is blank, non-numeric or zero are skipped, as for code
                    ' "1".
                    If Val(frmITR4_20.sprDeduction_Sheet1.Cells(i, 1).Value) <> 0 Then
                        Select Case frmITR4_20.sprDeduction_Sheet1.Cells(i, 0).Text
                            ' Each of these items writes an Investment80CCE row and adds to the
                            ' running total. Only the 80C row also writes the combined Deduction
                            ' row.
                            Case "80CCC", "80CCDEmployeeOrSE", "80C"
                                strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                If cnTPITMysql.State = ConnectionState.Open Then
                                Else
                                    cnTPITMysql.Open()
                                End If
                                Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                                cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                                ' The 80C item gets the fixed "Life Insurance Premia" label here
                                ' as well; the other two codes use DeductionText.
                                If frmITR4_20.sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                    strDeduction = "Life Insurance Premia"
                                Else
                                    strDeduction = DeductionText(frmITR4_20.sprDeduction_Sheet1.Cells(i, 0).Text)
                                End If
                                cmdBankAccount.Parameters.AddWithValue("InvestmentDesc", strDeduction)
                                cmdBankAccount.Parameters.AddWithValue("InvestmentAmt", Val(frmITR4_20.sprDeduction_Sheet1.Cells(i, 1).Value))
                                cmdBankAccount.ExecuteNonQuery()
                                ' Example: an 80CCDEmployeeOrSE row at 60000 above an 80C row at
                                ' 100000 gives 160000 at the 80C row, stored below as gross 160000
                                ' and deductible 150000.
                                dblInvestment = dblInvestment + Val(frmITR4_20.sprDeduction_Sheet1.Cells(i, 1).Value)
                                ' Written only at the 80C row, so investment rows below it in the
                                ' sheet do not reach its totals.
                                If frmITR4_20.sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                    strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                    If cnTPITMysql.State = ConnectionState.Open Then
                                    Else
                                        cnTPITMysql.Open()
                                    End If
                                    cmdBankAccount = New MySqlCommand(strsql, cnTPITMysql)
                                    cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                    cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                                    strDeduction = DeductionText(frmITR4_20.sprDeduction_Sheet1.Cells(i, 0).Text)
                                    cmdBankAccount.Parameters.AddWithValue("Deduction", strDeduction)
                                    ' Same hyphen rule as code "1": the text after the first
                                    ' hyphen, up to any second one, goes to the strDeduction
                                    ' column.
                                    If strDeduction.Contains("-") Then
                                        cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                                    Else
                                        cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction)
                                    End If
                                    cmdBankAccount.Parameters.AddWithValue("DedGrossAmt", dblInvestment)
                                    ' Caps the combined figure at 150000; totals at or below that
                                    ' are stored unchanged.
                                    cmdBankAccount.Parameters.AddWithValue("DeductibleAmt", IIf(dblInvestment > 150000, 150000, dblInvestment))
                                    cmdBankAccount.ExecuteNonQuery()
                                End If

                            ' All other codes store the row's own gross, deductible and extra-text
                            ' cells without calculation.
                            Case Else
                                strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                                If cnTPITMysql.State = ConnectionState.Open Then
                                Else
                                    cnTPITMysql.Open()
                                End If
                                Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                                cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                                strDeduction = DeductionText(frmITR4_20.sprDeduction_Sheet1.Cells(i, 0).Text)
                                cmdBankAccount.Parameters.AddWithValue("Deduction", strDeduction)
                                If strDeduction.Contains("-") Then
                                    cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                                Else
                                    cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction)
                                End If
                                ' Gross and deductible come from separate columns, so a row can
                                ' store a deductible figure different from its gross.
                                cmdBankAccount.Parameters.AddWithValue("DedGrossAmt", Val(frmITR4_20.sprDeduction_Sheet1.Cells(i, 1).Value))
                                cmdBankAccount.Parameters.AddWithValue("DeductibleAmt", Val(frmITR4_20.sprDeduction_Sheet1.Cells(i, 2).Value))
                                cmdBankAccount.Parameters.AddWithValue("DedOtherInfo", frmITR4_20.sprDeduction_Sheet1.Cells(i, 3).Text)
                                cmdBankAccount.ExecuteNonQuery()
                        End Select
                    End If
                Next
            ' Code "3" reads frmITR3_19. After the grid, it writes an 80D total from a text box
            ' and rebuilds the Deduction80D detail rows, which codes "1" and "4" leave untouched.
            Case "3"
                For i As Short = 0 To frmITR3_19.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    If Val(frmITR3_19.sprDeduction_Sheet1.Cells(i, 1).Value) <> 0 Then
                        Select Case frmITR3_19.sprDeduction_Sheet1.Cells(i, 0).Text
                            ' The investment items follow the same three-code handling as the
                            ' other grid forms.
                            Case "80CCC", "80CCDEmployeeOrSE", "80C"
                                strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                If cnTPITMysql.State = ConnectionState.Open Then
                                Else
                                    cnTPITMysql.Open()
                                End If
                                Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                                cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                                ' The 80C item is labelled "Life Insurance Premia"; 80CCC and
                                ' 80CCDEmployeeOrSE use DeductionText.
                                If frmITR3_19.sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                    strDeduction = "Life Insurance Premia"
                                Else
                                    strDeduction = DeductionText(frmITR3_19.sprDeduction_Sheet1.Cells(i, 0).Text)
                                End If
                                cmdBankAccount.Parameters.AddWithValue("InvestmentDesc", strDeduction)
                                cmdBankAccount.Parameters.AddWithValue("InvestmentAmt", Val(frmITR3_19.sprDeduction_Sheet1.Cells(i, 1).Value))
                                cmdBankAccount.ExecuteNonQuery()
                                ' Running total over the investment rows read so far, as in the
                                ' other grid branches.
                                dblInvestment = dblInvestment + Val(frmITR3_19.sprDeduction_Sheet1.Cells(i, 1).Value)
                                If frmITR3_19.sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                    strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                    If cnTPITMysql.State = ConnectionState.Open Then
                                    Else
                                        cnTPITMysql.Open()
                                    End If
                                    cmdBankAccount = New MySqlCommand(strsql, cnTPITMysql)
                                    cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                    cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                                    strDeduction = DeductionText(frmITR3_19.sprDeduction_Sheet1.Cells(i, 0).Text)
                                    cmdBankAccount.Parameters.AddWithValue("Deduction", strDeduction)
                                    If strDeduction.Contains("-") Then
                                        cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                                    Else
                                        cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction)
                                    End If
                                    cmdBankAccount.Parameters.AddWithValue("DedGrossAmt", dblInvestment)
                                    ' The 150000 cap is applied only to the combined 80C row,
                                    ' never to the individual Investment80CCE items.
                                    cmdBankAccount.Parameters.AddWithValue("DeductibleAmt", IIf(dblInvestment > 150000, 150000, dblInvestment))
                                    cmdBankAccount.ExecuteNonQuery()
                                End If
                            ' Other nonzero codes each get a Deduction row from their own cells.
                            Case Else
                                strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                                If cnTPITMysql.State = ConnectionState.Open Then
                                Else
                                    cnTPITMysql.Open()
                                End If
                                Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                                cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                                strDeduction = DeductionText(frmITR3_19.sprDeduction_Sheet1.Cells(i, 0).Text)
                                cmdBankAccount.Parameters.AddWithValue("Deduction", strDeduction)
                                If strDeduction.Contains("-") Then
                                    cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                                Else
                                    cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction)
                                End If
                                cmdBankAccount.Parameters.AddWithValue("DedGrossAmt", Val(frmITR3_19.sprDeduction_Sheet1.Cells(i, 1).Value))
                                cmdBankAccount.Parameters.AddWithValue("DeductibleAmt", Val(frmITR3_19.sprDeduction_Sheet1.Cells(i, 2).Value))
                                ' Column 3 is read as displayed text into DedOtherInfo.
                                cmdBankAccount.Parameters.AddWithValue("DedOtherInfo", frmITR3_19.sprDeduction_Sheet1.Cells(i, 3).Text)
                                cmdBankAccount.ExecuteNonQuery()
                        End Select
                    End If
                Next
                ' The 80D Deduction row comes from txtTotal80DDeduction, not the grid, and gross
                ' and deductible are both set to that one figure. A total of zero or non-numeric
                ' text writes no row.
                If Val(frmITR3_19.txtTotal80DDeduction.Text) > 0 Then
                    strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                    ' DeductionText is called with the fixed code "80D", so this row gets the same
                    ' description and hyphen split as a grid row coded "80D".
                    strDeduction = DeductionText("80D")
                    cmdBankAccount.Parameters.AddWithValue("Deduction", strDeduction)
                    If strDeduction.Contains("-") Then
                        cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                    Else
                        cmdBankAccount.Parameters.AddWithValue("strDeduction", strDeduction)
                    End If
                    cmdBankAccount.Parameters.AddWithValue("DedGrossAmt", Val(frmITR3_19.txtTotal80DDeduction.Text))
                    cmdBankAccount.Parameters.AddWithValue("DeductibleAmt", Val(frmITR3_19.txtTotal80DDeduction.Text))
                    cmdBankAccount.ExecuteNonQuery()
                End If

                ' Deduction80D is cleared only in codes "3" and "2", right before their detail
                ' rows are rebuilt. Codes "1" and "4" leave any existing rows for this key in
                ' place.
                strsql = "Delete from Deduction80D where AssesseeNo=@AssesseeNo  and AY=@AY"
                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                cmdDelete = New MySqlCommand(strsql, cnTPITMysql)
                cmdDelete.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmdDelete.Parameters.AddWithValue("AY", strAY.ToString)
                cmdDelete.ExecuteNonQuery()
                ' Up to three detail rows follow, one for each amount box above zero. All three
                ' share the Desc80D label and differ only in the matching combo box text stored as
                ' PremiumDesc.
                If Val(frmITR3_19.txt80DHealth.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                    cmdBankAccount.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdBankAccount.Parameters.AddWithValue("PremiumDesc", frmITR3_19.cbo80DHealth.Text)
                    cmdBankAccount.Parameters.AddWithValue("PremiumAmt", Val(frmITR3_19.txt80DHealth.Text))
                    cmdBankAccount.ExecuteNonQuery()
                End If
                ' Checked on its own, so this row is written even when the health box above was
                ' zero.
                If Val(frmITR3_19.txt80DMedical.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                    cmdBankAccount.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdBankAccount.Parameters.AddWithValue("PremiumDesc", frmITR3_19.cbo80DMedical.Text)
                    cmdBankAccount.Parameters.AddWithValue("PremiumAmt", Val(frmITR3_19.txt80DMedical.Text))
                    cmdBankAccount.ExecuteNonQuery()
                End If
                ' The third detail row follows the same rule, using the preventive amount box and
                ' its combo box.
                If Val(frmITR3_19.txt80DPreventive.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                    cmdBankAccount.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdBankAccount.Parameters.AddWithValue("PremiumDesc", frmITR3_19.cbo80DPreventive.Text)
                    cmdBankAccount.Parameters.AddWithValue("PremiumAmt", Val(frmITR3_19.txt80DPreventive.Text))
                    cmdBankAccount.ExecuteNonQuery()
                End If


            ' Code "2" has no grid. Each deduction has a fixed amount box and an Allowable
            ' partner, and its Deduction row is added only when the amount box is above zero.
            Case "2"

                ' The select uses the same assessee and year as the delete at the top. The table
                ' it returns therefore excludes the rows just deleted, and it provides the column
                ' layout for the new rows.
                strsql = "Select * from Deduction where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                Dim dt As DataTable = GetTable(strsql)

                Dim dr As DataRow
                ' The combined 80C row sums three boxes. Example: txt80CAmt 100000, txt80CCCAmt
                ' 30000 and txt80CCD1EmployeeAllowable 10000 give DedGrossAmt 140000, while
                ' DeductibleAmt sums the three allowable boxes. The row is added only when
                ' txt80CAmt is above zero, whatever the other two hold.
                If Val(frmITR2_19.txt80CAmt.Text) > 0 Then
                    ' NewRow creates a detached row with the table's columns. It joins the table
                    ' only at Rows.Add, and nothing goes to the database until UpdateDataSet
                    ' below.
                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80C")

                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If
                    ' The third term is the 80CCD(1) allowable box, the same box used in
                    ' DeductibleAmt, so gross and deductible share that figure.
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80CAmt.Text) + Val(frmITR2_19.txt80CCCAmt.Text) + Val(frmITR2_19.txt80CCD1EmployeeAllowable.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80CAllowable.Text) + Val(frmITR2_19.txt80CCCAllowable.Text) + Val(frmITR2_19.txt80CCD1EmployeeAllowable.Text)
                    dt.Rows.Add(dr)

                End If
                ' The remaining blocks follow one pattern: the amount box as DedGrossAmt, its
                ' Allowable partner as DeductibleAmt, and the description split on the hyphen as
                ' for the grid codes.
                If Val(frmITR2_19.txt80CCD1BAmt.Text) > 0 Then

                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80CCD1B")
                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If

                    dr("DedGrossAmt") = Val(frmITR2_19.txt80CCD1BAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80CCD1BAllowable.Text)
                    dt.Rows.Add(dr)

                End If
                ' The employer figure gets its own Deduction row, separate from the combined 80C
                ' row.
                If Val(frmITR2_19.txt80CCD2EmployerAmt.Text) > 0 Then


                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80CCDEmployer")
                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If

                    dr("DedGrossAmt") = Val(frmITR2_19.txt80CCD2EmployerAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80CCD2EmployerAllowable.Text)
                    dt.Rows.Add(dr)


                End If
                If Val(frmITR2_19.txt80CCGAmt.Text) > 0 Then
                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80CCG")

                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80CCGAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80CCGAllowable.Text)
                    dt.Rows.Add(dr)

                End If
                ' One 80D row covers all three 80D boxes. It is added when any of them is above
                ' zero, and its gross is their sum, for example 25000 + 0 + 5000 = 30000. The
                ' deductible is taken as entered from txt80DAllowable.
                If Val(frmITR2_19.txt80DHealthInsuranceAmt.Text) > 0 Or
                    Val(frmITR2_19.txt80DMedicalExpenditureAmt.Text) > 0 Or
                    Val(frmITR2_19.txt80DPreventiveHealthCheckupAmt.Text) > 0 Then

                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80D")

                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80DHealthInsuranceAmt.Text) + Val(frmITR2_19.txt80DMedicalExpenditureAmt.Text) + Val(frmITR2_19.txt80DPreventiveHealthCheckupAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80DAllowable.Text)
                    dt.Rows.Add(dr)


                End If
                ' Each remaining section code is checked only against its own amount box, so any
                ' combination of them can be saved together.
                If Val(frmITR2_19.txt80DDAmt.Text) > 0 Then
                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80DD")
                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80DDAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80DDAllowable.Text)
                    dt.Rows.Add(dr)

                End If
                If Val(frmITR2_19.txt80DDBAmt.Text) > 0 Then

                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80DDB")

                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80DDBAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80DDBAllowable.Text)
                    dt.Rows.Add(dr)


                End If
                If Val(frmITR2_19.txt80EAmt.Text) > 0 Then

                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80E")

                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80EAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80EAllowable.Text)
                    dt.Rows.Add(dr)


                End If
                If Val(frmITR2_19.txt80EEAmt.Text) > 0 Then

                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80EE")

                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80EEAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80EEAllowable.Text)
                    dt.Rows.Add(dr)


                End If
                ' The gross and allowable figures are stored as typed; no cap or ratio is applied
                ' between them.
                If Val(frmITR2_19.txt80GAmt.Text) > 0 Then

                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80G")

                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80GAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80GAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                If Val(frmITR2_19.txt80GGAmt.Text) > 0 Then

                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80GG")
                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80GGAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80GGAllowable.Text)
                    dt.Rows.Add(dr)

                End If
                If Val(frmITR2_19.txt80GGAAmt.Text) > 0 Then

                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80GGA")
                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80GGAAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80GGAAllowable.Text)
                    dt.Rows.Add(dr)

                End If
                If Val(frmITR2_19.txt80GGCAmt.Text) > 0 Then
                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80GGC")
                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If

                    dr("DedGrossAmt") = Val(frmITR2_19.txt80GGCAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80GGCAllowable.Text)
                    dt.Rows.Add(dr)

                End If
                If Val(frmITR2_19.txt80QQBAmt.Text) > 0 Then


                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80QQB")
                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If

                    dr("DedGrossAmt") = Val(frmITR2_19.txt80QQBAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80QQBAllowable.Text)
                    dt.Rows.Add(dr)


                End If
                If Val(frmITR2_19.txt80RRBAmt.Text) > 0 Then


                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80RRB")
                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If

                    dr("DedGrossAmt") = Val(frmITR2_19.txt80RRBAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80RRBAllowable.Text)
                    dt.Rows.Add(dr)


                End If
                If Val(frmITR2_19.txt80TTAAmt.Text) > 0 Then



                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80TTA")
                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If


                    dr("DedGrossAmt") = Val(frmITR2_19.txt80TTAAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80TTAAllowable.Text)
                    dt.Rows.Add(dr)


                End If
                ' The last conditional row; after it, the table holds every row added above, in
                ' the order the blocks ran.
                If Val(frmITR2_19.txt80UAmt.Text) > 0 Then

                    dr = dt.NewRow()
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeduction = DeductionText("80U")
                    dr("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        dr("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeduction
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80UAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80UAllowable.Text)
                    dt.Rows.Add(dr)

                End If
                ' The rows are handed to UpdateDataSet together with the select text after every
                ' block has run. strsql still holds the select here because nothing has been
                ' assigned to it since.
                UpdateDataSet(strsql, dt)


                ' The Investment80CCE items for code "2" are written after the Deduction rows,
                ' each with a fixed label. Each item is checked against its own amount box, so an
                ' 80CCC item is saved even when txt80CAmt is zero and no combined 80C row was
                ' added.
                If Val(frmITR2_19.txt80CAmt.Text) > 0 Then
                    strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                    cmdBankAccount.Parameters.AddWithValue("InvestmentDesc", "Life Insurance Premia")
                    cmdBankAccount.Parameters.AddWithValue("InvestmentAmt", Val(frmITR2_19.txt80CAmt.Text))
                    cmdBankAccount.ExecuteNonQuery()

                End If
                ' Uses the 80CCC amount box, the same box summed into the combined row's gross
                ' above.
                If Val(frmITR2_19.txt80CCCAmt.Text) > 0 Then
                    strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                    cmdBankAccount.Parameters.AddWithValue("InvestmentDesc", "Contribution to Pension Funds u/s 80CCC")
                    cmdBankAccount.Parameters.AddWithValue("InvestmentAmt", Val(frmITR2_19.txt80CCCAmt.Text))
                    cmdBankAccount.ExecuteNonQuery()

                End If
                ' Stores the employee amount box itself; the combined 80C row above used the
                ' allowable box for this item.
                If Val(frmITR2_19.txt80CCD1EmployeeAmt.Text) > 0 Then
                    strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                    cmdBankAccount.Parameters.AddWithValue("InvestmentDesc", "Employees Contribution to New Pension Scheme u/s 80CCD(1)")
                    cmdBankAccount.Parameters.AddWithValue("InvestmentAmt", Val(frmITR2_19.txt80CCD1EmployeeAmt.Text))
                    cmdBankAccount.ExecuteNonQuery()

                End If
                ' As in code "3", the 80D detail rows are rebuilt from scratch. The delete runs
                ' even when all three 80D boxes are zero, leaving no rows for this key.
                strsql = "Delete from Deduction80D where AssesseeNo=@AssesseeNo  and AY=@AY"
                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                cmdDelete = New MySqlCommand(strsql, cnTPITMysql)
                cmdDelete.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmdDelete.Parameters.AddWithValue("AY", strAY.ToString)
                cmdDelete.ExecuteNonQuery()
                ' One detail row per 80D box above zero, each labelled "Mediclaim Insurance
                ' Premium" and told apart by its combo box text.
                If Val(frmITR2_19.txt80DHealthInsuranceAmt.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                    cmdBankAccount.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdBankAccount.Parameters.AddWithValue("PremiumDesc", frmITR2_19.cbo80DHealthInsuranceType.Text)
                    cmdBankAccount.Parameters.AddWithValue("PremiumAmt", Val(frmITR2_19.txt80DHealthInsuranceAmt.Text))
                    cmdBankAccount.ExecuteNonQuery()
                End If
                ' Independent of the health box, so either row can be written without the other.
                If Val(frmITR2_19.txt80DMedicalExpenditureAmt.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                    cmdBankAccount.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdBankAccount.Parameters.AddWithValue("PremiumDesc", frmITR2_19.cbo80DMedicalExpenditureType.Text)
                    cmdBankAccount.Parameters.AddWithValue("PremiumAmt", Val(frmITR2_19.txt80DMedicalExpenditureAmt.Text))
                    cmdBankAccount.ExecuteNonQuery()
                End If
                ' The preventive checkup row completes the set; its amount is also one of the
                ' three terms in the 80D Deduction row's gross.
                If Val(frmITR2_19.txt80DPreventiveHealthCheckupAmt.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmdBankAccount As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)
                    cmdBankAccount.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdBankAccount.Parameters.AddWithValue("AY", strAY)
                    cmdBankAccount.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdBankAccount.Parameters.AddWithValue("PremiumDesc", frmITR2_19.cbo80DPreventiveHealthCheckupType.Text)
                    cmdBankAccount.Parameters.AddWithValue("PremiumAmt", Val(frmITR2_19.txt80DPreventiveHealthCheckupAmt.Text))
                    cmdBankAccount.ExecuteNonQuery()
                End If

            ' Any other form code saves nothing, but the two deletes at the top have already run,
            ' so Deduction and Investment80CCE are left with no rows for this assessee and year.
            Case Else

        End Select


    End Sub
End Class
